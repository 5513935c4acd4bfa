<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFCatalogueList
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCatalogueList))
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.LblListeTarif = New Infragistics.Win.Misc.UltraButton
        Me.GridTarif = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Ds_Catalogue = New TelreNex.DsCatalogue
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.GridTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAppliquer.Location = New System.Drawing.Point(324, 234)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(78, 24)
        Me.BtnAppliquer.TabIndex = 52
        Me.BtnAppliquer.Text = "&Appliquer"
        Me.BtnAppliquer.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.BtnAppliquer.Visible = False
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(6, 234)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(78, 24)
        Me.BtnAnnuler.TabIndex = 51
        Me.BtnAnnuler.Text = "Annuler"
        Me.BtnAnnuler.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'LblListeTarif
        '
        Me.LblListeTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblListeTarif.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.LblListeTarif.Location = New System.Drawing.Point(6, 3)
        Me.LblListeTarif.Name = "LblListeTarif"
        Me.LblListeTarif.ShowFocusRect = False
        Me.LblListeTarif.ShowOutline = False
        Me.LblListeTarif.Size = New System.Drawing.Size(480, 21)
        Me.LblListeTarif.TabIndex = 50
        Me.LblListeTarif.Text = "Liste des Tarifs"
        '
        'GridTarif
        '
        Me.GridTarif.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridTarif.DataMember = "TblListCatalogue"
        Me.GridTarif.DataSource = Me.Ds_Catalogue
        Appearance3.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridTarif.DisplayLayout.Appearance = Appearance3
        Me.GridTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn10.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn10.Header.VisiblePosition = 0
        UltraGridColumn11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn11.CellActivation = Infragistics.Win.UltraWinGrid.Activation.ActivateOnly
        UltraGridColumn11.Header.VisiblePosition = 2
        UltraGridColumn12.Header.VisiblePosition = 3
        UltraGridColumn13.Header.VisiblePosition = 1
        UltraGridColumn14.Header.VisiblePosition = 4
        UltraGridColumn1.Header.VisiblePosition = 5
        UltraGridColumn2.Header.VisiblePosition = 6
        UltraGridColumn3.Header.VisiblePosition = 7
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn1, UltraGridColumn2, UltraGridColumn3})
        UltraGridBand2.Expandable = False
        Me.GridTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance7.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.[Vertical]
        Appearance7.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTarif.DisplayLayout.GroupByBox.Appearance = Appearance7
        Appearance8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance8
        Me.GridTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackColor2 = System.Drawing.SystemColors.Control
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.[Horizontal]
        Appearance9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance9
        Me.GridTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.GridTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance5.ForeColor = System.Drawing.Color.Red
        Me.GridTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance5
        Me.GridTarif.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridTarif.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridTarif.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridTarif.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridTarif.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridTarif.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance6.BackColor = System.Drawing.SystemColors.Window
        Me.GridTarif.DisplayLayout.Override.CardAreaAppearance = Appearance6
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridTarif.DisplayLayout.Override.CellAppearance = Appearance10
        Me.GridTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridTarif.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.[Horizontal]
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.GridTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance13.TextHAlignAsString = "Left"
        Me.GridTarif.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.GridTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance12
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.GridTarif.DisplayLayout.Override.RowAppearance = Appearance14
        Me.GridTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridTarif.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance1.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance1.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Rectangular
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.Red
        Me.GridTarif.DisplayLayout.Override.SelectedRowAppearance = Appearance1
        Me.GridTarif.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.GridTarif.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Me.GridTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTarif.Location = New System.Drawing.Point(6, 30)
        Me.GridTarif.Name = "GridTarif"
        Me.GridTarif.Size = New System.Drawing.Size(480, 198)
        Me.GridTarif.TabIndex = 49
        Me.GridTarif.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(408, 234)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(78, 24)
        Me.BtnOk.TabIndex = 47
        Me.BtnOk.Text = "Ok"
        Me.BtnOk.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CFCatalogueList
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(492, 266)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.LblListeTarif)
        Me.Controls.Add(Me.GridTarif)
        Me.Controls.Add(Me.BtnOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "CFCatalogueList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Liste des Catalogues / Tarifs"
        CType(Me.GridTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblListeTarif As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridTarif As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue

End Class
