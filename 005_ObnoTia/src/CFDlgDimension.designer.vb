Option Compare Text

Imports System.ComponentModel

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

Imports TelreNex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDlgDimension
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
        components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Article Dimension", -1)
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFDlgDimension))
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GridDimension = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.CtxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.BdsDimension = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CtxMenuStrip.SuspendLayout()
        CType(Me.BdsDimension, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'GridDimension
        '
        Me.GridDimension.ContextMenuStrip = Me.CtxMenuStrip
        Me.GridDimension.DataSource = Me.BdsDimension
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridDimension.DisplayLayout.Appearance = Appearance1
        Me.GridDimension.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn9.Header.VisiblePosition = 0
        UltraGridColumn1.Header.VisiblePosition = 1
        UltraGridColumn7.Header.VisiblePosition = 2
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn9, UltraGridColumn1, UltraGridColumn7, UltraGridColumn3})
        Me.GridDimension.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridDimension.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridDimension.DisplayLayout.CaptionAppearance = Appearance2
        Appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance3.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.SystemColors.Window
        Me.GridDimension.DisplayLayout.GroupByBox.Appearance = Appearance3
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridDimension.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance4
        Me.GridDimension.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.Control
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridDimension.DisplayLayout.GroupByBox.PromptAppearance = Appearance5
        Me.GridDimension.DisplayLayout.MaxColScrollRegions = 1
        Me.GridDimension.DisplayLayout.MaxRowScrollRegions = 1
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridDimension.DisplayLayout.Override.ActiveCellAppearance = Appearance6
        Appearance7.BackColor = System.Drawing.Color.Gray
        Appearance7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GridDimension.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.GridDimension.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.GridDimension.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridDimension.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinBand
        Me.GridDimension.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridDimension.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.GridDimension.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance9.BorderColor = System.Drawing.Color.Silver
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridDimension.DisplayLayout.Override.CellAppearance = Appearance9
        Me.GridDimension.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridDimension.DisplayLayout.Override.CellPadding = 0
        Me.GridDimension.DisplayLayout.Override.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
        Me.GridDimension.DisplayLayout.Override.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.EditorWithFilterOperators
        Me.GridDimension.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.GridDimension.DisplayLayout.Override.FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Inline
        Me.GridDimension.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance10.BorderColor = System.Drawing.SystemColors.Window
        Me.GridDimension.DisplayLayout.Override.GroupByRowAppearance = Appearance10
        Appearance11.TextHAlignAsString = "Left"
        Me.GridDimension.DisplayLayout.Override.HeaderAppearance = Appearance11
        Me.GridDimension.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridDimension.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.GridDimension.DisplayLayout.Override.RowAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.Color.Gray
        Appearance13.ForeColor = System.Drawing.Color.Red
        Me.GridDimension.DisplayLayout.Override.SelectedRowAppearance = Appearance13
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridDimension.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.GridDimension.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridDimension.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridDimension.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridDimension.Location = New System.Drawing.Point(12, 12)
        Me.GridDimension.Name = "GridDimension"
        Me.GridDimension.Size = New System.Drawing.Size(470, 421)
        Me.GridDimension.TabIndex = 2
        Me.GridDimension.Text = "Liste des Dimensions"
        Me.GridDimension.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.ToolStripSeparator1, Me.CtxSupprimer})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(130, 54)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(129, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        'CtxSupprimer
        '
        Me.CtxSupprimer.Image = CType(resources.GetObject("CtxSupprimer.Image"), System.Drawing.Image)
        Me.CtxSupprimer.Name = "CtxSupprimer"
        Me.CtxSupprimer.Size = New System.Drawing.Size(129, 22)
        Me.CtxSupprimer.Text = "Supprimer"
        '
        'BdsDimension
        '
        Me.BdsDimension.DataMember = "Article Dimension"
        Me.BdsDimension.DataSource = Me.Ds_Catalogue
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'CFDlgDimension
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(494, 475)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.GridDimension)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "CFDlgDimension"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Gestion des Dimensions"
        CType(Me.GridDimension, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CtxMenuStrip.ResumeLayout(False)
        CType(Me.BdsDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridDimension As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxActualise As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents BdsDimension As System.Windows.Forms.BindingSource
End Class
