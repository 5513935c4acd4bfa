<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcElevation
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
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Prp_Elevation", -1)
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayTexte")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataValue")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcElevation))
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.GridElevation = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Ds_Calibrage = New TelreNex.DsAcDatas()
        Me.GridCtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.GridElevation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCtxMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 361)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 5
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(209, 361)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007RibbonButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(107, 361)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 6
        Me.BtnAppliquer.Text = "&Appliquer"
        '
        'GridElevation
        '
        Appearance28.BackColor = System.Drawing.Color.White
        Appearance28.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridElevation.DisplayLayout.Appearance = Appearance28
        Me.GridElevation.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn25.Header.VisiblePosition = 0
        UltraGridColumn25.Width = 154
        UltraGridColumn26.Header.VisiblePosition = 1
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn25, UltraGridColumn26})
        Me.GridElevation.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.GridElevation.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.GridElevation.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance29.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.BorderColor = System.Drawing.SystemColors.Window
        Me.GridElevation.DisplayLayout.GroupByBox.Appearance = Appearance29
        Appearance30.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridElevation.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance30
        Me.GridElevation.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance31.BackColor2 = System.Drawing.SystemColors.Control
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridElevation.DisplayLayout.GroupByBox.PromptAppearance = Appearance31
        Me.GridElevation.DisplayLayout.MaxColScrollRegions = 1
        Me.GridElevation.DisplayLayout.MaxRowScrollRegions = 1
        Appearance32.BackColor = System.Drawing.Color.LightYellow
        Appearance32.ForeColor = System.Drawing.Color.Blue
        Me.GridElevation.DisplayLayout.Override.AddRowAppearance = Appearance32
        Me.GridElevation.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.GridElevation.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.GridElevation.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridElevation.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinBand
        Me.GridElevation.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridElevation.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Me.GridElevation.DisplayLayout.Override.CardAreaAppearance = Appearance33
        Appearance34.BorderColor = System.Drawing.Color.Silver
        Appearance34.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridElevation.DisplayLayout.Override.CellAppearance = Appearance34
        Me.GridElevation.DisplayLayout.Override.CellPadding = 0
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance35.BorderColor = System.Drawing.SystemColors.Window
        Me.GridElevation.DisplayLayout.Override.GroupByRowAppearance = Appearance35
        Appearance36.TextHAlignAsString = "Left"
        Me.GridElevation.DisplayLayout.Override.HeaderAppearance = Appearance36
        Me.GridElevation.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance37.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridElevation.DisplayLayout.Override.RowAlternateAppearance = Appearance37
        Appearance38.BackColor = System.Drawing.SystemColors.Window
        Appearance38.BorderColor = System.Drawing.Color.Silver
        Me.GridElevation.DisplayLayout.Override.RowAppearance = Appearance38
        Appearance39.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridElevation.DisplayLayout.Override.SelectedRowAppearance = Appearance39
        Me.GridElevation.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Me.GridElevation.DisplayLayout.Override.SpecialRowSeparator = Infragistics.Win.UltraWinGrid.SpecialRowSeparator.TemplateAddRow
        Appearance40.BackColor = System.Drawing.Color.Maroon
        Me.GridElevation.DisplayLayout.Override.SpecialRowSeparatorAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridElevation.DisplayLayout.Override.TemplateAddRowAppearance = Appearance41
        Me.GridElevation.DisplayLayout.Override.TemplateAddRowPrompt = "Click ici > Nouveau"
        Appearance42.FontData.BoldAsString = "True"
        Appearance42.ForeColor = System.Drawing.Color.Maroon
        Me.GridElevation.DisplayLayout.Override.TemplateAddRowPromptAppearance = Appearance42
        Me.GridElevation.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridElevation.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridElevation.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.GridElevation.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridElevation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridElevation.Location = New System.Drawing.Point(5, 5)
        Me.GridElevation.Name = "GridElevation"
        Me.GridElevation.Size = New System.Drawing.Size(300, 350)
        Me.GridElevation.TabIndex = 7
        Me.GridElevation.Text = "Liste Elevations"
        '
        'Ds_Calibrage
        '
        Me.Ds_Calibrage.DataSetName = "DsAcDatas"
        Me.Ds_Calibrage.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridCtxMenuStrip
        '
        Me.GridCtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxDel})
        Me.GridCtxMenuStrip.Name = "ContextMenuStrip"
        Me.GridCtxMenuStrip.Size = New System.Drawing.Size(130, 26)
        '
        'CtxDel
        '
        Me.CtxDel.Image = CType(resources.GetObject("CtxDel.Image"), System.Drawing.Image)
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Size = New System.Drawing.Size(129, 22)
        Me.CtxDel.Text = "Supprimer"
        '
        'CFAcElevation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(309, 398)
        Me.Controls.Add(Me.GridElevation)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcElevation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Liste des élévations"
        CType(Me.GridElevation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Calibrage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCtxMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridElevation As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents Ds_Calibrage As TelreNex.DsAcDatas
    Friend WithEvents GridCtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxDel As System.Windows.Forms.ToolStripMenuItem
End Class
