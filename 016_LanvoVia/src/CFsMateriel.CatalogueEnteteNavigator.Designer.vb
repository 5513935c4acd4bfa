Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Pour la modifier, utilisez le Concepteur Windows Form.  Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance177 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance178 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance179 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance180 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance181 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance182 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance183 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand23 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TarifToTexte", -1)
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifSSIV")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDVSSIV")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifCAN")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoFabriquant")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Libellé")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice1")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice2")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice3")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ArticlePourcent")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Symbole")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vue")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUSGBS")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoST")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitéId")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatérielID")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatériel")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteToPrix")
        Dim UltraGridBand24 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", 0)
        Dim UltraGridBand25 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", 1)
        Dim Appearance168 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance169 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance170 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance171 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance172 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance173 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance174 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance175 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance176 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance184 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance185 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance186 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance187 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance188 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance164 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance165 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim EditorButton23 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("OpenClients")
        Dim Appearance166 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance167 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance25.BorderColor = System.Drawing.Color.Silver
        Appearance25.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridClients.DisplayLayout.Override.CellAppearance = Appearance25
        Me.GridClients.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridClients.DisplayLayout.Override.CellPadding = 0
        Me.GridClients.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance177.BackColor = System.Drawing.SystemColors.Control
        Appearance177.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance177.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance177.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance177.BorderColor = System.Drawing.SystemColors.Window
        Me.GridClients.DisplayLayout.Override.GroupByRowAppearance = Appearance177
        Appearance178.TextHAlignAsString = "Left"
        Me.GridClients.DisplayLayout.Override.HeaderAppearance = Appearance178
        Me.GridClients.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridClients.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance179.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridClients.DisplayLayout.Override.RowAlternateAppearance = Appearance179
        Appearance180.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridClients.DisplayLayout.Override.RowAppearance = Appearance180
        Me.GridClients.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridClients.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        Appearance181.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance181.ForeColor = System.Drawing.Color.White
        Me.GridClients.DisplayLayout.Override.SelectedRowAppearance = Appearance181
        Me.GridClients.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridClients.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance182.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridClients.DisplayLayout.Override.TemplateAddRowAppearance = Appearance182
        Me.GridClients.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridClients.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridClients.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridClients.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridClients.Location = New System.Drawing.Point(0, 0)
        Me.GridClients.Name = "GridClients"
        Me.GridClients.Size = New System.Drawing.Size(971, 500)
        Me.GridClients.SyncWithCurrencyManager = False
        Me.GridClients.TabIndex = 2
        Me.GridClients.Text = "Liste Clients"
        Me.GridClients.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.LblDefTarif)
        Me.UltraTabPageControl4.Controls.Add(Me.CbDefTarif)
        Me.UltraTabPageControl4.Controls.Add(Me.GridCatalogue)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(971, 500)
        '
        'LblDefTarif
        '
        Appearance183.BackColor = System.Drawing.Color.Transparent
        Appearance183.TextVAlignAsString = "Middle"
        Me.LblDefTarif.Appearance = Appearance183
        Me.LblDefTarif.Location = New System.Drawing.Point(3, 6)
        Me.LblDefTarif.Name = "LblDefTarif"
        Me.LblDefTarif.Size = New System.Drawing.Size(100, 20)
        Me.LblDefTarif.TabIndex = 22
        Me.LblDefTarif.Text = "Tarif par défaut"
        '
        'GridCatalogue
        '
        Me.GridCatalogue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCatalogue.CalcManager = Me.UltraCalcManager
        Me.GridCatalogue.ContextMenuStrip = Me.MnuStripGridCatalogue
        Me.GridCatalogue.DataSource = Me.BdsTarifToTexte
        Me.GridCatalogue.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn60.Header.VisiblePosition = 0
        UltraGridColumn61.Header.VisiblePosition = 1
        UltraGridColumn62.Header.VisiblePosition = 2
        UltraGridColumn63.Header.VisiblePosition = 3
        UltraGridColumn64.Header.VisiblePosition = 4
        UltraGridColumn65.Header.VisiblePosition = 5
        UltraGridColumn66.Header.VisiblePosition = 6
        UltraGridColumn67.Header.VisiblePosition = 7
        UltraGridColumn68.Header.VisiblePosition = 8
        UltraGridColumn69.Header.VisiblePosition = 9
        UltraGridColumn70.Header.VisiblePosition = 10
        UltraGridColumn71.Header.VisiblePosition = 11
        UltraGridColumn72.Header.VisiblePosition = 12
        UltraGridColumn73.Header.VisiblePosition = 13
        UltraGridColumn74.Header.VisiblePosition = 14
        UltraGridColumn75.Header.VisiblePosition = 15
        UltraGridColumn76.Header.VisiblePosition = 16
        UltraGridColumn77.Header.VisiblePosition = 17
        UltraGridColumn78.Header.VisiblePosition = 18
        UltraGridColumn79.Header.VisiblePosition = 19
        UltraGridColumn80.Header.VisiblePosition = 20
        UltraGridColumn81.Header.VisiblePosition = 21
        UltraGridColumn82.Header.VisiblePosition = 22
        UltraGridBand23.Columns.AddRange(New Object() {UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82})
        Me.GridCatalogue.DisplayLayout.BandsSerializer.Add(UltraGridBand23)
        Me.GridCatalogue.DisplayLayout.BandsSerializer.Add(UltraGridBand24)
        Me.GridCatalogue.DisplayLayout.BandsSerializer.Add(UltraGridBand25)
        Me.GridCatalogue.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance168.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance168.BackColor2 = System.Drawing.Color.White
        Appearance168.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCatalogue.DisplayLayout.CaptionAppearance = Appearance168
        Me.GridCatalogue.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance169.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance169.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance169.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance169.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.GroupByBox.Appearance = Appearance169
        Appearance170.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCatalogue.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance170
        Me.GridCatalogue.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance171.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance171.BackColor2 = System.Drawing.SystemColors.Control
        Appearance171.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance171.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCatalogue.DisplayLayout.GroupByBox.PromptAppearance = Appearance171
        Me.GridCatalogue.DisplayLayout.MaxColScrollRegions = 1
        Me.GridCatalogue.DisplayLayout.MaxRowScrollRegions = 1
        Appearance172.BackColor = System.Drawing.SystemColors.Window
        Appearance172.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridCatalogue.DisplayLayout.Override.ActiveCellAppearance = Appearance172
        Appearance173.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance173.ForeColor = System.Drawing.Color.Red
        Me.GridCatalogue.DisplayLayout.Override.ActiveRowAppearance = Appearance173
        Me.GridCatalogue.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.GridCatalogue.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCatalogue.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridCatalogue.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCatalogue.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridCatalogue.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance174.BackColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.Override.CardAreaAppearance = Appearance174
        Appearance175.BorderColor = System.Drawing.Color.Silver
        Appearance175.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridCatalogue.DisplayLayout.Override.CellAppearance = Appearance175
        Me.GridCatalogue.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridCatalogue.DisplayLayout.Override.CellPadding = 0
        Me.GridCatalogue.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance176.BackColor = System.Drawing.SystemColors.Control
        Appearance176.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance176.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance176.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance176.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.Override.GroupByRowAppearance = Appearance176
        Appearance184.TextHAlignAsString = "Left"
        Me.GridCatalogue.DisplayLayout.Override.HeaderAppearance = Appearance184
        Me.GridCatalogue.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridCatalogue.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance185.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridCatalogue.DisplayLayout.Override.RowAlternateAppearance = Appearance185
        Appearance186.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridCatalogue.DisplayLayout.Override.RowAppearance = Appearance186
        Me.GridCatalogue.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCatalogue.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        Appearance187.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance187.ForeColor = System.Drawing.Color.White
        Me.GridCatalogue.DisplayLayout.Override.SelectedRowAppearance = Appearance187
        Me.GridCatalogue.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridCatalogue.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance188.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridCatalogue.DisplayLayout.Override.TemplateAddRowAppearance = Appearance188
        Me.GridCatalogue.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridCatalogue.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridCatalogue.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCatalogue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCatalogue.Location = New System.Drawing.Point(3, 34)
        Me.GridCatalogue.Name = "GridCatalogue"
        Me.GridCatalogue.Size = New System.Drawing.Size(963, 463)
        Me.GridCatalogue.SyncWithCurrencyManager = False
        Me.GridCatalogue.TabIndex = 21
        Me.GridCatalogue.Text = "Liste des Articles"
        Me.GridCatalogue.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MnuStripGridCatalogue
        '
        Me.MnuStripGridCatalogue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator5, Me.CtxAddReference, Me.CtxAddMateriel, Me.CtxAddPrefabrication})
        Me.MnuStripGridCatalogue.Name = "MnuStripCommun"
        Me.MnuStripGridCatalogue.Size = New System.Drawing.Size(191, 98)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem1.Text = "Actualise"
        Me.ToolStripMenuItem1.ToolTipText = "Actualise la liste"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(187, 6)
        '
        'CtxAddReference
        '
        Me.CtxAddReference.Image = CType(resources.GetObject("CtxAddReference.Image"), System.Drawing.Image)
        Me.CtxAddReference.Name = "CtxAddReference"
        Me.CtxAddReference.Size = New System.Drawing.Size(190, 22)
        Me.CtxAddReference.Text = "Ajouter Références"
        Me.CtxAddReference.ToolTipText = "Ajouter un ou des Article(s) à liste de Références"
        '
        'CtxAddMateriel
        '
        Me.CtxAddMateriel.Image = CType(resources.GetObject("CtxAddMateriel.Image"), System.Drawing.Image)
        Me.CtxAddMateriel.Name = "CtxAddMateriel"
        Me.CtxAddMateriel.Size = New System.Drawing.Size(190, 22)
        Me.CtxAddMateriel.Text = "Ajouter Materiel"
        Me.CtxAddMateriel.ToolTipText = "Ajouter un ou des Article(s) à liste Materiel"
        '
        'CtxAddPrefabrication
        '
        Me.CtxAddPrefabrication.Image = CType(resources.GetObject("CtxAddPrefabrication.Image"), System.Drawing.Image)
        Me.CtxAddPrefabrication.Name = "CtxAddPrefabrication"
        Me.CtxAddPrefabrication.Size = New System.Drawing.Size(190, 22)
        Me.CtxAddPrefabrication.Text = "Ajouter Préfabrication"
        Me.CtxAddPrefabrication.ToolTipText = "Ajouter un ou des Article(s) à liste de Préfabrication"
        '
        'BdsTarifToTexte
        '
        Me.BdsTarifToTexte.DataMember = "TarifToTexte"
        Me.BdsTarifToTexte.DataSource = Me.BdsTarif
        '
        'BdnMateriel
        '
        Me.BdnMateriel.AddNewItem = Nothing
        Me.BdnMateriel.BindingSource = Me.BdsEntete
        Me.BdnMateriel.CountItem = Me.BdnCountItem
        Me.BdnMateriel.DeleteItem = Me.BdnDeleteItem
        Me.BdnMateriel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnMoveFirstItem, Me.BdnMovePreviousItem, Me.BindingNavigatorSeparator, Me.BdnPositionItem, Me.BdnCountItem, Me.BindingNavigatorSeparator1, Me.BdnMoveNextItem, Me.BdnMoveLastItem, Me.BindingNavigatorSeparator2, Me.BdnAddNewItem, Me.BdnDeleteItem, Me.ToolStripSeparator3, Me.BdnSaveItem, Me.BdnEscItem, Me.ToolStripSeparator4, Me.BdnClearAllFilter, Me.BdnImprime, Me.BdnClose, Me.ToolStripSeparator6, Me.BdnCtrlDatas})
        Me.BdnMateriel.Location = New System.Drawing.Point(0, 0)
        Me.BdnMateriel.MoveFirstItem = Me.BdnMoveFirstItem
        Me.BdnMateriel.MoveLastItem = Me.BdnMoveLastItem
        Me.BdnMateriel.MoveNextItem = Me.BdnMoveNextItem
        Me.BdnMateriel.MovePreviousItem = Me.BdnMovePreviousItem
        Me.BdnMateriel.Name = "BdnMateriel"
        Me.BdnMateriel.PositionItem = Me.BdnPositionItem
        Me.BdnMateriel.Size = New System.Drawing.Size(984, 25)
        Me.BdnMateriel.TabIndex = 14
        Me.BdnMateriel.Text = "BdnClient"
        '
        'BdnAddNewItem
        '
        Me.BdnAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnAddNewItem.Image = CType(resources.GetObject("BdnAddNewItem.Image"), System.Drawing.Image)
        Me.BdnAddNewItem.Name = "BdnAddNewItem"
        Me.BdnAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BdnAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnAddNewItem.Text = "Ajouter nouveau"
        Me.BdnAddNewItem.ToolTipText = "Nouvelle sortie Materiel"
        '
        'BdnCountItem
        '
        Me.BdnCountItem.Name = "BdnCountItem"
        Me.BdnCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BdnCountItem.Text = "de {0}"
        Me.BdnCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'BdnDeleteItem
        '
        Me.BdnDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnDeleteItem.Image = CType(resources.GetObject("BdnDeleteItem.Image"), System.Drawing.Image)
        Me.BdnDeleteItem.Name = "BdnDeleteItem"
        Me.BdnDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnDeleteItem.Text = "Supprimer"
        Me.BdnDeleteItem.ToolTipText = "Supprimer"
        '
        'BdnMoveFirstItem
        '
        Me.BdnMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveFirstItem.Image = CType(resources.GetObject("BdnMoveFirstItem.Image"), System.Drawing.Image)
        Me.BdnMoveFirstItem.Name = "BdnMoveFirstItem"
        Me.BdnMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveFirstItem.Text = "Placer en premier"
        '
        'BdnMovePreviousItem
        '
        Me.BdnMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMovePreviousItem.Image = CType(resources.GetObject("BdnMovePreviousItem.Image"), System.Drawing.Image)
        Me.BdnMovePreviousItem.Name = "BdnMovePreviousItem"
        Me.BdnMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BdnMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMovePreviousItem.Text = "Déplacer vers le haut"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BdnPositionItem
        '
        Me.BdnPositionItem.AccessibleName = "Position"
        Me.BdnPositionItem.AutoSize = False
        Me.BdnPositionItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BdnPositionItem.Name = "BdnPositionItem"
        Me.BdnPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BdnPositionItem.Text = "0"
        Me.BdnPositionItem.ToolTipText = "Position actuelle"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BdnMoveNextItem
        '
        Me.BdnMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveNextItem.Image = CType(resources.GetObject("BdnMoveNextItem.Image"), System.Drawing.Image)
        Me.BdnMoveNextItem.Name = "BdnMoveNextItem"
        Me.BdnMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BdnMoveLastItem
        '
        Me.BdnMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnMoveLastItem.Image = CType(resources.GetObject("BdnMoveLastItem.Image"), System.Drawing.Image)
        Me.BdnMoveLastItem.Name = "BdnMoveLastItem"
        Me.BdnMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BdnMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BdnSaveItem
        '
        Me.BdnSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveItem.Enabled = False
        Me.BdnSaveItem.Image = CType(resources.GetObject("BdnSaveItem.Image"), System.Drawing.Image)
        Me.BdnSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnSaveItem.Name = "BdnSaveItem"
        Me.BdnSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnSaveItem.Text = "Update"
        Me.BdnSaveItem.ToolTipText = "Enregistrer"
        '
        'BdnEscItem
        '
        Me.BdnEscItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnEscItem.Enabled = False
        Me.BdnEscItem.Image = CType(resources.GetObject("BdnEscItem.Image"), System.Drawing.Image)
        Me.BdnEscItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnEscItem.Name = "BdnEscItem"
        Me.BdnEscItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnEscItem.Text = "Undo"
        Me.BdnEscItem.ToolTipText = "Annuler"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'BdnClearAllFilter
        '
        Me.BdnClearAllFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnClearAllFilter.Image = CType(resources.GetObject("BdnClearAllFilter.Image"), System.Drawing.Image)
        Me.BdnClearAllFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnClearAllFilter.Name = "BdnClearAllFilter"
        Me.BdnClearAllFilter.Size = New System.Drawing.Size(23, 22)
        Me.BdnClearAllFilter.Text = "ClearAllFilter"
        Me.BdnClearAllFilter.ToolTipText = "Supprime tous les filtres des listes"
        '
        'BdnImprime
        '
        Me.BdnImprime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnImprime.Image = CType(resources.GetObject("BdnImprime.Image"), System.Drawing.Image)
        Me.BdnImprime.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnImprime.Name = "BdnImprime"
        Me.BdnImprime.Size = New System.Drawing.Size(23, 22)
        Me.BdnImprime.Text = "Imprime"
        Me.BdnImprime.ToolTipText = "Imprime"
        '
        'BdnClose
        '
        Me.BdnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BdnClose.Image = CType(resources.GetObject("BdnClose.Image"), System.Drawing.Image)
        Me.BdnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnClose.Name = "BdnClose"
        Me.BdnClose.Size = New System.Drawing.Size(64, 22)
        Me.BdnClose.Text = "Fermer"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'BdnCtrlDatas
        '
        Me.BdnCtrlDatas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnCtrlDatas.Image = CType(resources.GetObject("BdnCtrlDatas.Image"), System.Drawing.Image)
        Me.BdnCtrlDatas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnCtrlDatas.Name = "BdnCtrlDatas"
        Me.BdnCtrlDatas.Size = New System.Drawing.Size(23, 22)
        Me.BdnCtrlDatas.Text = "ToolStripButton1"
        Me.BdnCtrlDatas.ToolTipText = "Contrôle les Datas"
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 753)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.StateButton
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.TextHAlignAsString = "Right"
        UltraStatusPanel3.Appearance = Appearance2
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel3.Width = 75
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance3
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        Appearance4.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance4
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance1.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance1
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.SegmentedPartial
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel6.Width = 300
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(984, 23)
        Me.StatusBar.TabIndex = 13
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.TbReference)
        Me.Tab.Controls.Add(Me.TbMateriel)
        Me.Tab.Controls.Add(Me.TbPrefabrication)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.Divers)
        Me.Tab.Controls.Add(Me.UltraTabPageControl3)
        Me.Tab.Controls.Add(Me.UltraTabPageControl4)
        Me.Tab.Controls.Add(Me.UltraTabPageControl5)
        Me.Tab.Location = New System.Drawing.Point(4, 221)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(975, 526)
        Me.Tab.TabIndex = 12
        UltraTab1.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraTab1.Key = "Reference"
        UltraTab1.TabPage = Me.TbReference
        UltraTab1.Text = "Liste des Réferences"
        UltraTab2.Key = "Materiel"
        UltraTab2.TabPage = Me.TbMateriel
        UltraTab2.Text = "Liste de sortie Materiel"
        UltraTab3.Key = "Prefabrication"
        UltraTab3.TabPage = Me.TbPrefabrication
        UltraTab3.Text = "Liste de Préfabrication"
        UltraTab4.Key = "Debitage"
        UltraTab4.TabPage = Me.UltraTabPageControl5
        UltraTab4.Text = "Liste de Débitage"
        UltraTab5.Key = "Objet"
        UltraTab5.TabPage = Me.UltraTabPageControl1
        UltraTab5.Text = "Liste des Objets"
        UltraTab6.Key = "Divers"
        UltraTab6.TabPage = Me.Divers
        UltraTab6.Text = "Divers / remarques"
        UltraTab7.Key = "Clients"
        UltraTab7.TabPage = Me.UltraTabPageControl3
        UltraTab7.Text = "Liste Clients / Adresses"
        UltraTab8.Key = "Catalogue"
        UltraTab8.TabPage = Me.UltraTabPageControl4
        UltraTab8.Text = "Catalogues"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(971, 500)
        '
        'GrpEntête
        '
        Me.GrpEntête.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance164.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpEntête.ContentAreaAppearance = Appearance164
        Me.GrpEntête.Controls.Add(Me.CbTarif)
        Me.GrpEntête.Controls.Add(Me.CbAdresse)
        Me.GrpEntête.Controls.Add(Me.OptNoSortie)
        Me.GrpEntête.Controls.Add(Me.CbAffaire)
        Me.GrpEntête.Controls.Add(Me.ChpQte)
        Me.GrpEntête.Controls.Add(Me.ChpDate)
        Me.GrpEntête.Controls.Add(Me.LbLDwgName)
        Me.GrpEntête.Controls.Add(Me.ChpDwgName)
        Me.GrpEntête.Controls.Add(Me.LblDésignation)
        Me.GrpEntête.Controls.Add(Me.ChpDésignation)
        Me.GrpEntête.Controls.Add(Me.LblChantier)
        Me.GrpEntête.Controls.Add(Me.ChpChantier)
        Me.GrpEntête.Controls.Add(Me.LblObjet)
        Me.GrpEntête.Controls.Add(Me.ChpObjet)
        Me.GrpEntête.Controls.Add(Me.LblNoClient)
        Me.GrpEntête.Controls.Add(Me.LblNoAffaire)
        Me.GrpEntête.Controls.Add(Me.LblQte)
        Me.GrpEntête.Controls.Add(Me.LblDate)
        Me.GrpEntête.Controls.Add(Me.LblNoSortie)
        Me.GrpEntête.Controls.Add(Me.ChpNoSortie)
        Appearance165.BackColor = System.Drawing.Color.Lime
        Appearance165.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance165.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20
        Me.GrpEntête.HeaderAppearance = Appearance165
        Me.GrpEntête.Location = New System.Drawing.Point(4, 28)
        Me.GrpEntête.Name = "GrpEntête"
        Me.GrpEntête.Size = New System.Drawing.Size(975, 187)
        Me.GrpEntête.TabIndex = 11
        Me.GrpEntête.Text = "Entête sortie Materiel"
        Me.GrpEntête.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'CbAdresse
        '
        Me.CbAdresse.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Appearance166.Image = CType(resources.GetObject("Appearance166.Image"), Object)
        EditorButton23.Appearance = Appearance166
        EditorButton23.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        EditorButton23.Key = "OpenClients"
        EditorButton23.Text = ""
        Me.CbAdresse.ButtonsRight.Add(EditorButton23)
        Me.CbAdresse.CalcManager = Me.UltraCalcManager
        Me.CbAdresse.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsEntete, "NoClient", True))
        Me.CbAdresse.DataSource = Me.BdsClient
        Appearance167.BackColor = System.Drawing.SystemColors.Window
        Appearance167.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbAdresse.DisplayLayout.Appearance = Appearance167
        Me.CbAdresse.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub

End Class
