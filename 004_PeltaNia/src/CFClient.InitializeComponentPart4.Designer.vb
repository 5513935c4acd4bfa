Partial Class CFClient
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFClient))
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance128 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance129 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance130 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance131 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance132 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance133 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance134 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance135 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance136 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance137 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance140 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance141 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance142 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance143 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance144 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance145 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance146 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance147 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance148 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance149 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance150 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance151 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance152 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance153 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance154 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance155 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance156 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ClientsToContact", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoClient")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nom")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Prenom")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Entête")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tel")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Natel")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Fax")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Email")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Commentaires")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateNaissance")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateSaisie")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateModification")
        Dim Appearance157 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance158 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance159 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance160 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance161 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance162 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance163 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GridClient.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridClient.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridClient.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance111.BackColor = System.Drawing.SystemColors.Window
        Me.GridClient.DisplayLayout.Override.CardAreaAppearance = Appearance111
        Appearance112.BorderColor = System.Drawing.Color.Silver
        Appearance112.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridClient.DisplayLayout.Override.CellAppearance = Appearance112
        Me.GridClient.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridClient.DisplayLayout.Override.CellPadding = 0
        Appearance113.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridClient.DisplayLayout.Override.EditCellAppearance = Appearance113
        Me.GridClient.DisplayLayout.Override.FilterRowSpacingAfter = 3
        Me.GridClient.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance114.BackColor = System.Drawing.SystemColors.Control
        Appearance114.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance114.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance114.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance114.BorderColor = System.Drawing.SystemColors.Window
        Me.GridClient.DisplayLayout.Override.GroupByRowAppearance = Appearance114
        Appearance115.TextHAlignAsString = "Left"
        Me.GridClient.DisplayLayout.Override.HeaderAppearance = Appearance115
        Me.GridClient.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridClient.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance116.BackColor = System.Drawing.SystemColors.Window
        Appearance116.BorderColor = System.Drawing.Color.Silver
        Me.GridClient.DisplayLayout.Override.RowAppearance = Appearance116
        Me.GridClient.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridClient.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridClient.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance117.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance117.ForeColor = System.Drawing.Color.White
        Me.GridClient.DisplayLayout.Override.SelectedRowAppearance = Appearance117
        Me.GridClient.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance118.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridClient.DisplayLayout.Override.TemplateAddRowAppearance = Appearance118
        Me.GridClient.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridClient.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridClient.Location = New System.Drawing.Point(0, 366)
        Me.GridClient.Name = "GridClient"
        Me.GridClient.Size = New System.Drawing.Size(880, 161)
        Me.GridClient.TabIndex = 4
        Me.GridClient.Text = "Liste Clients"
        Me.GridClient.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'CtxMenuStrip
        '
        Me.CtxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxNew, Me.CtxErase, Me.ToolStripSeparator5, Me.CtxEraseFilters})
        Me.CtxMenuStrip.Name = "CtxMenuStrip"
        Me.CtxMenuStrip.Size = New System.Drawing.Size(179, 76)
        '
        'CtxNew
        '
        Me.CtxNew.Image = CType(resources.GetObject("CtxNew.Image"), System.Drawing.Image)
        Me.CtxNew.Name = "CtxNew"
        Me.CtxNew.Size = New System.Drawing.Size(178, 22)
        Me.CtxNew.Text = "Nouvelle"
        '
        'CtxErase
        '
        Me.CtxErase.Image = CType(resources.GetObject("CtxErase.Image"), System.Drawing.Image)
        Me.CtxErase.Name = "CtxErase"
        Me.CtxErase.Size = New System.Drawing.Size(178, 22)
        Me.CtxErase.Text = "Supprimer"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(175, 6)
        '
        'CtxEraseFilters
        '
        Me.CtxEraseFilters.Image = CType(resources.GetObject("CtxEraseFilters.Image"), System.Drawing.Image)
        Me.CtxEraseFilters.Name = "CtxEraseFilters"
        Me.CtxEraseFilters.Size = New System.Drawing.Size(178, 22)
        Me.CtxEraseFilters.Text = "Supprimer les filtres"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(757, 534)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(125, 32)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "O&k"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 534)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(125, 32)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 573)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ControlContainer
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance119.Image = resources.GetObject("Appearance119.Image")
        Appearance119.TextHAlignAsString = "Right"
        UltraStatusPanel3.Appearance = Appearance119
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel3.Width = 75
        Appearance120.Image = resources.GetObject("Appearance120.Image")
        Appearance120.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance120
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance121.Image = resources.GetObject("Appearance121.Image")
        Appearance121.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance121
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance122.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance122
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.SegmentedPartial
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        UltraStatusPanel6.Width = 300
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(892, 23)
        Me.StatusBar.TabIndex = 10
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.VisualStudio2005
        '
        'UltraLabel2
        '
        Appearance123.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance123
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(3, 174)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(100, 21)
        Me.UltraLabel2.TabIndex = 35
        Me.UltraLabel2.Text = "Adresse"
        '
        'UltraTextEditor2
        '
        Me.UltraTextEditor2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTextEditor2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Adresse", True))
        Me.UltraTextEditor2.Location = New System.Drawing.Point(109, 174)
        Me.UltraTextEditor2.Name = "UltraTextEditor2"
        Me.UltraTextEditor2.Size = New System.Drawing.Size(259, 21)
        Me.UltraTextEditor2.TabIndex = 36
        '
        'UltraComboEditor1
        '
        Me.UltraComboEditor1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraComboEditor1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Indice", True))
        Me.UltraComboEditor1.Location = New System.Drawing.Point(456, 253)
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(189, 21)
        Me.UltraComboEditor1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UltraComboEditor1.TabIndex = 34
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance124.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance124
        Me.UltraLabel3.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(380, 254)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(69, 21)
        Me.UltraLabel3.TabIndex = 33
        Me.UltraLabel3.Text = "Indice"
        '
        'UltraTextEditor3
        '
        Me.UltraTextEditor3.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "NoClient", True))
        Me.UltraTextEditor3.Location = New System.Drawing.Point(109, 12)
        Me.UltraTextEditor3.Name = "UltraTextEditor3"
        Me.UltraTextEditor3.ReadOnly = True
        Me.UltraTextEditor3.Size = New System.Drawing.Size(126, 21)
        Me.UltraTextEditor3.TabIndex = 1
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance125.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance125
        Me.UltraLabel4.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(380, 226)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(69, 21)
        Me.UltraLabel4.TabIndex = 31
        Me.UltraLabel4.Text = "Catégorie"
        '
        'UltraComboEditor2
        '
        Me.UltraComboEditor2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraComboEditor2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Entête", True))
        Me.UltraComboEditor2.Location = New System.Drawing.Point(109, 38)
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(259, 21)
        Me.UltraComboEditor2.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UltraComboEditor2.TabIndex = 3
        '
        'UltraComboEditor3
        '
        Me.UltraComboEditor3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraComboEditor3.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Catégorie", True))
        Me.UltraComboEditor3.Location = New System.Drawing.Point(456, 226)
        Me.UltraComboEditor3.Name = "UltraComboEditor3"
        Me.UltraComboEditor3.Size = New System.Drawing.Size(189, 21)
        Me.UltraComboEditor3.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.UltraComboEditor3.TabIndex = 32
        '
        'UltraLabel5
        '
        Appearance126.TextVAlignAsString = "Middle"
        Me.UltraLabel5.Appearance = Appearance126
        Me.UltraLabel5.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(3, 12)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(100, 21)
        Me.UltraLabel5.TabIndex = 0
        Me.UltraLabel5.Text = "NoClient / Objet"
        '
        'UltraLabel6
        '
        Appearance127.TextVAlignAsString = "Middle"
        Me.UltraLabel6.Appearance = Appearance127
        Me.UltraLabel6.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(3, 39)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(100, 21)
        Me.UltraLabel6.TabIndex = 2
        Me.UltraLabel6.Text = "Entête"
        '
        'UltraLabel7
        '
        Appearance128.TextVAlignAsString = "Middle"
        Me.UltraLabel7.Appearance = Appearance128
        Me.UltraLabel7.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(3, 66)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(100, 21)
        Me.UltraLabel7.TabIndex = 4
        Me.UltraLabel7.Text = "Nom"
        '
        'UltraFormattedLinkLabel1
        '
        Appearance129.BackColor = System.Drawing.Color.Transparent
        Me.UltraFormattedLinkLabel1.ActiveLinkAppearance = Appearance129
        Me.UltraFormattedLinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance130.BackColor = System.Drawing.Color.Transparent
        Appearance130.TextVAlignAsString = "Middle"
        Me.UltraFormattedLinkLabel1.Appearance = Appearance130
        Me.UltraFormattedLinkLabel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance131.BackColor = System.Drawing.Color.Transparent
        Me.UltraFormattedLinkLabel1.LinkAppearance = Appearance131
        Me.UltraFormattedLinkLabel1.Location = New System.Drawing.Point(456, 147)
        Me.UltraFormattedLinkLabel1.Name = "UltraFormattedLinkLabel1"
        Me.UltraFormattedLinkLabel1.ShowTitleToolTips = False
        Me.UltraFormattedLinkLabel1.Size = New System.Drawing.Size(190, 21)
        Me.UltraFormattedLinkLabel1.TabIndex = 28
        Me.UltraFormattedLinkLabel1.TabStop = True
        Me.UltraFormattedLinkLabel1.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.URL
        Me.UltraFormattedLinkLabel1.Value = ""
        '
        'UltraTextEditor4
        '
        Me.UltraTextEditor4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTextEditor4.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Nom", True))
        Me.UltraTextEditor4.Location = New System.Drawing.Point(109, 66)
        Me.UltraTextEditor4.Name = "UltraTextEditor4"
        Me.UltraTextEditor4.Size = New System.Drawing.Size(259, 21)
        Me.UltraTextEditor4.TabIndex = 5
        '
        'UltraTextEditor5
        '
        Me.UltraTextEditor5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTextEditor5.Location = New System.Drawing.Point(0, 0)
        Me.UltraTextEditor5.Name = "UltraTextEditor5"
        Me.UltraTextEditor5.Size = New System.Drawing.Size(100, 21)
        Me.UltraTextEditor5.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraComboEditor1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraComboEditor2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraComboEditor3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraCombo1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel6)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraCombo2)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel7)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraFormattedLinkLabel1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraTextEditor4)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(200, 100)
        '
        'UltraCombo1
        '
        Me.UltraCombo1.DataMember = "sCom_CodePostal"
        Me.UltraCombo1.DataSource = Me.Ds_Datas
        Appearance132.BackColor = System.Drawing.SystemColors.Window
        Appearance132.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraCombo1.DisplayLayout.Appearance = Appearance132
        Me.UltraCombo1.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.UltraCombo1.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCombo1.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance133.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance133.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance133.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance133.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraCombo1.DisplayLayout.GroupByBox.Appearance = Appearance133
        Appearance134.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraCombo1.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance134
        Me.UltraCombo1.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance135.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance135.BackColor2 = System.Drawing.SystemColors.Control
        Appearance135.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance135.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraCombo1.DisplayLayout.GroupByBox.PromptAppearance = Appearance135
        Me.UltraCombo1.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraCombo1.DisplayLayout.MaxRowScrollRegions = 1
        Appearance136.BackColor = System.Drawing.SystemColors.Window
        Appearance136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraCombo1.DisplayLayout.Override.ActiveCellAppearance = Appearance136
        Appearance137.BackColor = System.Drawing.SystemColors.Highlight
        Appearance137.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraCombo1.DisplayLayout.Override.ActiveRowAppearance = Appearance137
        Me.UltraCombo1.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraCombo1.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance138.BackColor = System.Drawing.SystemColors.Window
        Me.UltraCombo1.DisplayLayout.Override.CardAreaAppearance = Appearance138
        Appearance139.BorderColor = System.Drawing.Color.Silver
        Appearance139.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraCombo1.DisplayLayout.Override.CellAppearance = Appearance139
        Me.UltraCombo1.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraCombo1.DisplayLayout.Override.CellPadding = 0
        Appearance140.BackColor = System.Drawing.SystemColors.Control
        Appearance140.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance140.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance140.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance140.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraCombo1.DisplayLayout.Override.GroupByRowAppearance = Appearance140
        Appearance141.TextHAlignAsString = "Left"
        Me.UltraCombo1.DisplayLayout.Override.HeaderAppearance = Appearance141
        Me.UltraCombo1.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraCombo1.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance142.BackColor = System.Drawing.SystemColors.Window
        Appearance142.BorderColor = System.Drawing.Color.Silver
        Me.UltraCombo1.DisplayLayout.Override.RowAppearance = Appearance142
        Me.UltraCombo1.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance143.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraCombo1.DisplayLayout.Override.TemplateAddRowAppearance = Appearance143
        Me.UltraCombo1.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraCombo1.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraCombo1.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.UltraCombo1.DisplayMember = "CodePostal"
        Me.UltraCombo1.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.UltraCombo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraCombo1.LimitToList = True
        Me.UltraCombo1.Location = New System.Drawing.Point(370, 146)
        Me.UltraCombo1.MaxDropDownItems = 20
        Me.UltraCombo1.Name = "UltraCombo1"
        Me.UltraCombo1.Size = New System.Drawing.Size(80, 22)
        Me.UltraCombo1.TabIndex = 30
        Me.UltraCombo1.ValueMember = "CodePostal"
        Me.UltraCombo1.Visible = False
        '
        'UltraCombo2
        '
        Me.UltraCombo2.DataMember = "sCom_CodePostal"
        Me.UltraCombo2.DataSource = Me.Ds_Datas
        Appearance144.BackColor = System.Drawing.SystemColors.Window
        Appearance144.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.UltraCombo2.DisplayLayout.Appearance = Appearance144
        Me.UltraCombo2.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.UltraCombo2.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraCombo2.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance145.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance145.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance145.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance145.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraCombo2.DisplayLayout.GroupByBox.Appearance = Appearance145
        Appearance146.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraCombo2.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance146
        Me.UltraCombo2.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance147.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance147.BackColor2 = System.Drawing.SystemColors.Control
        Appearance147.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance147.ForeColor = System.Drawing.SystemColors.GrayText
        Me.UltraCombo2.DisplayLayout.GroupByBox.PromptAppearance = Appearance147
        Me.UltraCombo2.DisplayLayout.MaxColScrollRegions = 1
        Me.UltraCombo2.DisplayLayout.MaxRowScrollRegions = 1
        Appearance148.BackColor = System.Drawing.SystemColors.Window
        Appearance148.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraCombo2.DisplayLayout.Override.ActiveCellAppearance = Appearance148
        Appearance149.BackColor = System.Drawing.SystemColors.Highlight
        Appearance149.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.UltraCombo2.DisplayLayout.Override.ActiveRowAppearance = Appearance149
        Me.UltraCombo2.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.UltraCombo2.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance150.BackColor = System.Drawing.SystemColors.Window
        Me.UltraCombo2.DisplayLayout.Override.CardAreaAppearance = Appearance150
        Appearance151.BorderColor = System.Drawing.Color.Silver
        Appearance151.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.UltraCombo2.DisplayLayout.Override.CellAppearance = Appearance151
        Me.UltraCombo2.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.UltraCombo2.DisplayLayout.Override.CellPadding = 0
        Appearance152.BackColor = System.Drawing.SystemColors.Control
        Appearance152.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance152.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance152.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance152.BorderColor = System.Drawing.SystemColors.Window
        Me.UltraCombo2.DisplayLayout.Override.GroupByRowAppearance = Appearance152
        Appearance153.TextHAlignAsString = "Left"
        Me.UltraCombo2.DisplayLayout.Override.HeaderAppearance = Appearance153
        Me.UltraCombo2.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.UltraCombo2.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance154.BackColor = System.Drawing.SystemColors.Window
        Appearance154.BorderColor = System.Drawing.Color.Silver
        Me.UltraCombo2.DisplayLayout.Override.RowAppearance = Appearance154
        Me.UltraCombo2.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance155.BackColor = System.Drawing.SystemColors.ControlLight
        Me.UltraCombo2.DisplayLayout.Override.TemplateAddRowAppearance = Appearance155
        Me.UltraCombo2.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.UltraCombo2.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.UltraCombo2.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.UltraCombo2.DisplayMember = "Ville"
        Me.UltraCombo2.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.UltraCombo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraCombo2.LimitToList = True
        Me.UltraCombo2.Location = New System.Drawing.Point(241, 11)
        Me.UltraCombo2.MaxDropDownItems = 20
        Me.UltraCombo2.Name = "UltraCombo2"
        Me.UltraCombo2.Size = New System.Drawing.Size(80, 22)
        Me.UltraCombo2.TabIndex = 29
        Me.UltraCombo2.ValueMember = "Ville"
        Me.UltraCombo2.Visible = False
        '
        'GridContacts
        '
        Me.GridContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridContacts.ContextMenuStrip = Me.CtxMenuStrip
        Me.GridContacts.DataSource = Me.BdsContact
        Appearance156.BackColor = System.Drawing.SystemColors.Window
        Appearance156.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridContacts.DisplayLayout.Appearance = Appearance156
        Me.GridContacts.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        Me.GridContacts.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridContacts.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Appearance157.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance157.TextHAlignAsString = "Center"
        Me.GridContacts.DisplayLayout.CaptionAppearance = Appearance157
        Appearance158.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance158.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance158.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance158.BorderColor = System.Drawing.SystemColors.Window
        Me.GridContacts.DisplayLayout.GroupByBox.Appearance = Appearance158
        Appearance159.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridContacts.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance159
        Me.GridContacts.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance160.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance160.BackColor2 = System.Drawing.SystemColors.Control
        Appearance160.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance160.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridContacts.DisplayLayout.GroupByBox.PromptAppearance = Appearance160
        Me.GridContacts.DisplayLayout.MaxColScrollRegions = 1
        Me.GridContacts.DisplayLayout.MaxRowScrollRegions = 1
        Appearance161.BackColor = System.Drawing.SystemColors.Window
        Appearance161.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridContacts.DisplayLayout.Override.ActiveCellAppearance = Appearance161
        Appearance162.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance162.ForeColor = System.Drawing.Color.Red
        Me.GridContacts.DisplayLayout.Override.ActiveRowAppearance = Appearance162
        Appearance163.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridContacts.DisplayLayout.Override.AddRowAppearance = Appearance163
        Me.GridContacts.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridContacts.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridContacts.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridContacts.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance164.BackColor = System.Drawing.SystemColors.Window
        Me.GridContacts.DisplayLayout.Override.CardAreaAppearance = Appearance164
        Appearance165.BorderColor = System.Drawing.Color.Silver
        Appearance165.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridContacts.DisplayLayout.Override.CellAppearance = Appearance165
        Me.GridContacts.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridContacts.DisplayLayout.Override.CellPadding = 0
        Appearance166.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridContacts.DisplayLayout.Override.EditCellAppearance = Appearance166
        Me.GridContacts.DisplayLayout.Override.FilterRowSpacingAfter = 3
        Me.GridContacts.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance167.BackColor = System.Drawing.SystemColors.Control
        Appearance167.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance167.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance167.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance167.BorderColor = System.Drawing.SystemColors.Window
        Me.GridContacts.DisplayLayout.Override.GroupByRowAppearance = Appearance167
        Appearance168.TextHAlignAsString = "Left"
        Me.GridContacts.DisplayLayout.Override.HeaderAppearance = Appearance168
        Me.GridContacts.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridContacts.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance169.BackColor = System.Drawing.SystemColors.Window
        Appearance169.BorderColor = System.Drawing.Color.Silver
        Me.GridContacts.DisplayLayout.Override.RowAppearance = Appearance169
        Me.GridContacts.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridContacts.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridContacts.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance170.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance170.ForeColor = System.Drawing.Color.White
        Me.GridContacts.DisplayLayout.Override.SelectedRowAppearance = Appearance170
        Me.GridContacts.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance171.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridContacts.DisplayLayout.Override.TemplateAddRowAppearance = Appearance171
        Me.GridContacts.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridContacts.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridContacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridContacts.Location = New System.Drawing.Point(12, 415)
        Me.GridContacts.Name = "GridContacts"
        Me.GridContacts.Size = New System.Drawing.Size(296, 62)
        Me.GridContacts.TabIndex = 11
        Me.GridContacts.Text = "Liste Contacts"
        Me.GridContacts.Visible = False
        '
        'BdsContact
        '
        Me.BdsContact.DataSource = Me.BdsClient
        Me.BdsContact.DataMember = "ClientsToContact"
        '
        'GridObjet
        '
        Me.GridObjet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridObjet.ContextMenuStrip = Me.CtxMenuStrip
        Me.GridObjet.DataSource = Me.BdsObjet
        Appearance172.BackColor = System.Drawing.SystemColors.Window
        Appearance172.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridObjet.DisplayLayout.Appearance = Appearance172
        Me.GridObjet.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub
End Class
