<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDlgUnité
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Article Unité", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUnité")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgUnité))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GridUnité = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxSetDefautUnité = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        CType(Me.GridUnité, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(373, 439)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(110, 30)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Ok"
        '
        'GridUnité
        '
        Me.GridUnité.ContextMenuStrip = Me.CtxMenuStrip
        Me.GridUnité.DataMember = "Article Unité"
        Me.GridUnité.DataSource = Me.Ds_Catalogue
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridUnité.DisplayLayout.Appearance = Appearance1
        Me.GridUnité.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2})
        Me.GridUnité.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridUnité.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridUnité.DisplayLayout.CaptionAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUnité.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUnité.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.GridUnité.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridUnité.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.GridUnité.DisplayLayout.MaxColScrollRegions = 1
        Me.GridUnité.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridUnité.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.Gray
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GridUnité.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.GridUnité.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.GridUnité.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridUnité.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinBand
        Me.GridUnité.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridUnité.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.GridUnité.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridUnité.DisplayLayout.Override.CellAppearance = Appearance9
        Me.GridUnité.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridUnité.DisplayLayout.Override.CellPadding = 0
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.GridUnité.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.TextHAlignAsString = "Left"
        Me.GridUnité.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.GridUnité.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridUnité.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.GridUnité.DisplayLayout.Override.RowAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.Gray
        Appearance13.ForeColor = System.Drawing.Color.Red
        Me.GridUnité.DisplayLayout.Override.SelectedRowAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridUnité.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.GridUnité.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridUnité.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridUnité.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridUnité.Location = New System.Drawing.Point(12, 12)
        Me.GridUnité.Name = "GridUnité"
        Me.GridUnité.Size = New System.Drawing.Size(470, 421)
        Me.GridUnité.TabIndex = 2
        Me.GridUnité.Text = "Liste des Unités"
        Me.GridUnité.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxSetDefautUnité, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(201, 54)
        '
        'CtxSetDefautUnité
        '
        Me.CtxSetDefautUnité.Image = CType(resources.GetObject("CtxSetDefautUnité.Image"), System.Drawing.Image)
        Me.CtxSetDefautUnité.Name = "CtxSetDefautUnité"
        Me.CtxSetDefautUnité.Size = New System.Drawing.Size(200, 22)
        Me.CtxSetDefautUnité.Text = "Set les Unités par défaut"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(200, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(12, 439)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(110, 30)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CFDlgUnité
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(494, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.GridUnité)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFDlgUnité"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Gestion des Unités"
        CType(Me.GridUnité, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridUnité As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxSetDefautUnité As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
End Class
