<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcSymCleaner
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcSymCleaner))
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs et Fermer", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Tab As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeurs par défaut", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpDocument = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptPurgeAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpOptEntities = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptPolylignes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptLineWidth = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptEntities = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpSelection = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblSelectionCount = New Infragistics.Win.Misc.UltraLabel()
        Me.LblSelection = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSelect = New Infragistics.Win.Misc.UltraButton()
        Me.OptAlls = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpOptBlocks = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptRefBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BtnRemove = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAdd = New Infragistics.Win.Misc.UltraButton()
        Me.LstLayersExcl = New System.Windows.Forms.ListBox()
        Me.LstLayers = New System.Windows.Forms.ListBox()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnDefaut = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDocument.SuspendLayout()
        CType(Me.OptPurgeAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptEntities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptEntities.SuspendLayout()
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSelection.SuspendLayout()
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptBlocks.SuspendLayout()
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDocument)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptEntities)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpSelection)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptBlocks)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(456, 286)
        '
        'GrpDocument
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpDocument.ContentAreaAppearance = Appearance1
        Me.GrpDocument.Controls.Add(Me.OptPurgeAll)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.Orchid
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.GrpDocument.HeaderAppearance = Appearance2
        Me.GrpDocument.Location = New System.Drawing.Point(4, 228)
        Me.GrpDocument.Name = "GrpDocument"
        Me.GrpDocument.Size = New System.Drawing.Size(447, 44)
        Me.GrpDocument.TabIndex = 3
        Me.GrpDocument.Text = "Options document"
        Me.GrpDocument.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptPurgeAll
        '
        Me.OptPurgeAll.BackColor = System.Drawing.Color.Transparent
        Me.OptPurgeAll.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPurgeAll.Location = New System.Drawing.Point(8, 22)
        Me.OptPurgeAll.Name = "OptPurgeAll"
        Me.OptPurgeAll.Size = New System.Drawing.Size(270, 18)
        Me.OptPurgeAll.TabIndex = 0
        Me.OptPurgeAll.Text = "Purger le document"
        '
        'GrpOptEntities
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptEntities.ContentAreaAppearance = Appearance3
        Me.GrpOptEntities.Controls.Add(Me.OptPolylignes)
        Me.GrpOptEntities.Controls.Add(Me.OptLineWidth)
        Me.GrpOptEntities.Controls.Add(Me.OptEntities)
        Appearance4.BackColor = System.Drawing.Color.Gold
        Appearance4.BackColor2 = System.Drawing.Color.Goldenrod
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.GrpOptEntities.HeaderAppearance = Appearance4
        Me.GrpOptEntities.Location = New System.Drawing.Point(4, 134)
        Me.GrpOptEntities.Name = "GrpOptEntities"
        Me.GrpOptEntities.Size = New System.Drawing.Size(447, 88)
        Me.GrpOptEntities.TabIndex = 2
        Me.GrpOptEntities.Text = "Options Entités"
        Me.GrpOptEntities.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptPolylignes
        '
        Me.OptPolylignes.BackColor = System.Drawing.Color.Transparent
        Me.OptPolylignes.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPolylignes.Location = New System.Drawing.Point(8, 62)
        Me.OptPolylignes.Name = "OptPolylignes"
        Me.OptPolylignes.Size = New System.Drawing.Size(270, 18)
        Me.OptPolylignes.TabIndex = 2
        Me.OptPolylignes.Text = "Largeur globale des Polylignes > 0"
        '
        'OptLineWidth
        '
        Me.OptLineWidth.BackColor = System.Drawing.Color.Transparent
        Me.OptLineWidth.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptLineWidth.Location = New System.Drawing.Point(8, 42)
        Me.OptLineWidth.Name = "OptLineWidth"
        Me.OptLineWidth.Size = New System.Drawing.Size(270, 18)
        Me.OptLineWidth.TabIndex = 1
        Me.OptLineWidth.Text = "Epaisseur de ligne DuCalque"
        '
        'OptEntities
        '
        Me.OptEntities.BackColor = System.Drawing.Color.Transparent
        Me.OptEntities.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptEntities.Location = New System.Drawing.Point(8, 22)
        Me.OptEntities.Name = "OptEntities"
        Me.OptEntities.Size = New System.Drawing.Size(270, 18)
        Me.OptEntities.TabIndex = 0
        Me.OptEntities.Text = "Traitement des Entités"
        '
        'GrpSelection
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.GrpSelection.ContentAreaAppearance = Appearance5
        Me.GrpSelection.Controls.Add(Me.LblSelectionCount)
        Me.GrpSelection.Controls.Add(Me.LblSelection)
        Me.GrpSelection.Controls.Add(Me.BtnSelect)
        Me.GrpSelection.Controls.Add(Me.OptAlls)
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.GrpSelection.HeaderAppearance = Appearance6
        Me.GrpSelection.Location = New System.Drawing.Point(4, 3)
        Me.GrpSelection.Name = "GrpSelection"
        Me.GrpSelection.Size = New System.Drawing.Size(447, 74)
        Me.GrpSelection.TabIndex = 0
        Me.GrpSelection.Text = "Sélection de blocs"
        Me.GrpSelection.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'LblSelectionCount
        '
        Appearance11.TextHAlignAsString = "Right"
        Me.LblSelectionCount.Appearance = Appearance11
        Me.LblSelectionCount.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSelectionCount.Location = New System.Drawing.Point(109, 52)
        Me.LblSelectionCount.Name = "LblSelectionCount"
        Me.LblSelectionCount.Size = New System.Drawing.Size(333, 15)
        Me.LblSelectionCount.TabIndex = 3
        Me.LblSelectionCount.Text = "Aucune Sélection"
        '
        'LblSelection
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblSelection.Appearance = Appearance12
        Me.LblSelection.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSelection.Location = New System.Drawing.Point(307, 25)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(107, 21)
        Me.LblSelection.TabIndex = 1
        Me.LblSelection.Text = "Sélection"
        '
        'BtnSelect
        '
        Me.BtnSelect.AcceptsFocus = False
        Appearance8.Image = resources.GetObject("Appearance8.Image")
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnSelect.Appearance = Appearance8
        Me.BtnSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelect.Location = New System.Drawing.Point(420, 24)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(22, 22)
        Me.BtnSelect.TabIndex = 2
        Me.BtnSelect.TabStop = False
        '
        'OptAlls
        '
        Me.OptAlls.BackColor = System.Drawing.Color.Transparent
        Me.OptAlls.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptAlls.Checked = True
        Me.OptAlls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptAlls.Location = New System.Drawing.Point(8, 28)
        Me.OptAlls.Name = "OptAlls"
        Me.OptAlls.Size = New System.Drawing.Size(134, 18)
        Me.OptAlls.TabIndex = 0
        Me.OptAlls.Text = "Dessin Entier"
        '
        'GrpOptBlocks
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptBlocks.ContentAreaAppearance = Appearance7
        Me.GrpOptBlocks.Controls.Add(Me.OptRefBlocks)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Rounded
        Me.GrpOptBlocks.HeaderAppearance = Appearance9
        Me.GrpOptBlocks.Location = New System.Drawing.Point(3, 83)
        Me.GrpOptBlocks.Name = "GrpOptBlocks"
        Me.GrpOptBlocks.Size = New System.Drawing.Size(447, 45)
        Me.GrpOptBlocks.TabIndex = 1
        Me.GrpOptBlocks.Text = "Options Blocs"
        Me.GrpOptBlocks.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptRefBlocks
        '
        Me.OptRefBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptRefBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptRefBlocks.Location = New System.Drawing.Point(8, 22)
        Me.OptRefBlocks.Name = "OptRefBlocks"
        Me.OptRefBlocks.Size = New System.Drawing.Size(270, 18)
        Me.OptRefBlocks.TabIndex = 0
        Me.OptRefBlocks.Text = "Traitement des  blocs imbriqués"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.BtnRemove)
        Me.UltraTabPageControl2.Controls.Add(Me.BtnAdd)
        Me.UltraTabPageControl2.Controls.Add(Me.LstLayersExcl)
        Me.UltraTabPageControl2.Controls.Add(Me.LstLayers)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(456, 286)
        '
        'BtnRemove
        '
        Me.BtnRemove.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnRemove.Location = New System.Drawing.Point(203, 42)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(42, 32)
        Me.BtnRemove.TabIndex = 7
        Me.BtnRemove.Text = "<<"
        '
        'BtnAdd
        '
        Me.BtnAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnAdd.Location = New System.Drawing.Point(203, 4)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(42, 32)
        Me.BtnAdd.TabIndex = 6
        Me.BtnAdd.Text = ">>"
        '
        'LstLayersExcl
        '
        Me.LstLayersExcl.FormattingEnabled = True
        Me.LstLayersExcl.Location = New System.Drawing.Point(247, 4)
        Me.LstLayersExcl.Name = "LstLayersExcl"
        Me.LstLayersExcl.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LstLayersExcl.Size = New System.Drawing.Size(204, 277)
        Me.LstLayersExcl.Sorted = True
        Me.LstLayersExcl.TabIndex = 1
        Me.LstLayersExcl.TabStop = False
        Me.LstLayersExcl.UseTabStops = False
        '
        'LstLayers
        '
        Me.LstLayers.FormattingEnabled = True
        Me.LstLayers.Location = New System.Drawing.Point(4, 4)
        Me.LstLayers.Name = "LstLayers"
        Me.LstLayers.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.LstLayers.Size = New System.Drawing.Size(196, 277)
        Me.LstLayers.Sorted = True
        Me.LstLayers.TabIndex = 0
        Me.LstLayers.TabStop = False
        Me.LstLayers.UseTabStops = False
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(6, 322)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo2.ToolTipText = "Annuler"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo2)
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(370, 322)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        UltraToolTipInfo1.ToolTipText = "Appliquer les valeurs et Fermer"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo1)
        '
        'Tab
        '
        Appearance13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tab.ClientAreaAppearance = Appearance13
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Location = New System.Drawing.Point(6, 6)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(460, 312)
        Me.Tab.TabIndex = 4
        Tab.Key = "Options"
        Tab.TabPage = Me.UltraTabPageControl1
        Tab.Text = "Options"
        UltraTab1.Key = "ExcludeLayers"
        UltraTab1.TabPage = Me.UltraTabPageControl2
        UltraTab1.Text = "Exclure Calques"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab, UltraTab1})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(456, 286)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnAppliquer.Location = New System.Drawing.Point(268, 322)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "A&ppliquer"
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Appliquer les valeurs"
        UltraToolTipInfo3.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo3)
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'BtnDefaut
        '
        Me.BtnDefaut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Automatic
        Me.BtnDefaut.Location = New System.Drawing.Point(108, 322)
        Me.BtnDefaut.Name = "BtnDefaut"
        Me.BtnDefaut.Size = New System.Drawing.Size(108, 32)
        Me.BtnDefaut.TabIndex = 3
        Me.BtnDefaut.Text = "&Défaut"
        UltraToolTipInfo4.ToolTipText = "Valeurs par défaut"
        UltraToolTipInfo4.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnDefaut, UltraToolTipInfo4)
        '
        'CFAcSymCleaner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(471, 360)
        Me.Controls.Add(Me.BtnDefaut)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcSymCleaner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nettoyer des Symboles"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDocument.ResumeLayout(False)
        CType(Me.OptPurgeAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptEntities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptEntities.ResumeLayout(False)
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSelection.ResumeLayout(False)
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptBlocks.ResumeLayout(False)
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents GrpOptEntities As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPolylignes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptLineWidth As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptEntities As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpSelection As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblSelection As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptAlls As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpOptBlocks As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptRefBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents LstLayers As System.Windows.Forms.ListBox
    Friend WithEvents LstLayersExcl As System.Windows.Forms.ListBox
    Friend WithEvents BtnRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpDocument As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPurgeAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblSelectionCount As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents BtnDefaut As Infragistics.Win.Misc.UltraButton
End Class
