Partial Class CFClient
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("OpenEmail")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFClient))
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Appearance38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbCodePostal.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance38
        Me.CbCodePostal.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbCodePostal.DisplayLayout.GroupByBox.PromptAppearance = Appearance39
        Me.CbCodePostal.DisplayLayout.MaxColScrollRegions = 1
        Me.CbCodePostal.DisplayLayout.MaxRowScrollRegions = 1
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Appearance40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbCodePostal.DisplayLayout.Override.ActiveCellAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.SystemColors.Highlight
        Appearance41.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbCodePostal.DisplayLayout.Override.ActiveRowAppearance = Appearance41
        Me.CbCodePostal.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbCodePostal.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Me.CbCodePostal.DisplayLayout.Override.CardAreaAppearance = Appearance42
        Appearance43.BorderColor = System.Drawing.Color.Silver
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbCodePostal.DisplayLayout.Override.CellAppearance = Appearance43
        Me.CbCodePostal.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbCodePostal.DisplayLayout.Override.CellPadding = 0
        Appearance44.BackColor = System.Drawing.SystemColors.Control
        Appearance44.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance44.BorderColor = System.Drawing.SystemColors.Window
        Me.CbCodePostal.DisplayLayout.Override.GroupByRowAppearance = Appearance44
        Appearance45.TextHAlignAsString = "Left"
        Me.CbCodePostal.DisplayLayout.Override.HeaderAppearance = Appearance45
        Me.CbCodePostal.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbCodePostal.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance46.BackColor = System.Drawing.SystemColors.Window
        Appearance46.BorderColor = System.Drawing.Color.Silver
        Me.CbCodePostal.DisplayLayout.Override.RowAppearance = Appearance46
        Me.CbCodePostal.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Appearance47.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbCodePostal.DisplayLayout.Override.TemplateAddRowAppearance = Appearance47
        Me.CbCodePostal.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbCodePostal.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbCodePostal.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbCodePostal.DisplayMember = "CodePostal"
        Me.CbCodePostal.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbCodePostal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbCodePostal.LimitToList = True
        Me.CbCodePostal.Location = New System.Drawing.Point(331, 7)
        Me.CbCodePostal.MaxDropDownItems = 20
        Me.CbCodePostal.Name = "CbCodePostal"
        Me.CbCodePostal.Size = New System.Drawing.Size(147, 22)
        Me.CbCodePostal.TabIndex = 33
        Me.CbCodePostal.ValueMember = "CodePostal"
        Me.CbCodePostal.Visible = False
        Appearance48.TextVAlignAsString = "Middle"
        Me.LblEntête.Appearance = Appearance48
        Me.LblEntête.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEntête.Location = New System.Drawing.Point(7, 35)
        Me.LblEntête.Name = "LblEntête"
        Me.LblEntête.Size = New System.Drawing.Size(100, 21)
        Me.LblEntête.TabIndex = 3
        Me.LblEntête.Text = "Entête"
        '
        'UltraPanel2
        '
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblEmail)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblTel)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpTel)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblDateNaissance)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblFax)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpDateNaissance)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpFax)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.CbPays)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblNatel)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblPays)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpNatel)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.CbIndice)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpEmail)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblIndice)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblURL)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LblCatégorie)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.ChpURL)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.CbCatégorie)
        Me.UltraPanel2.ClientArea.Controls.Add(Me.LkURL)
        Me.UltraPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.UltraPanel2.Location = New System.Drawing.Point(472, 0)
        Me.UltraPanel2.Name = "UltraPanel2"
        Me.UltraPanel2.Size = New System.Drawing.Size(400, 278)
        Me.UltraPanel2.TabIndex = 45
        Appearance49.TextVAlignAsString = "Middle"
        Me.LblEmail.Appearance = Appearance49
        Me.LblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblEmail.Location = New System.Drawing.Point(6, 89)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.Size = New System.Drawing.Size(100, 21)
        Me.LblEmail.TabIndex = 29
        Me.LblEmail.Text = "Email"
        Appearance50.TextVAlignAsString = "Middle"
        Me.LblTel.Appearance = Appearance50
        Me.LblTel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTel.Location = New System.Drawing.Point(6, 8)
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Size = New System.Drawing.Size(100, 21)
        Me.LblTel.TabIndex = 23
        Me.LblTel.Text = "Tel"
        '
        'ChpTel
        '
        Me.ChpTel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpTel.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Tel", True))
        Me.ChpTel.Location = New System.Drawing.Point(112, 8)
        Me.ChpTel.Name = "ChpTel"
        Me.ChpTel.Size = New System.Drawing.Size(284, 21)
        Me.ChpTel.TabIndex = 24
        Appearance51.TextVAlignAsString = "Middle"
        Me.LblDateNaissance.Appearance = Appearance51
        Me.LblDateNaissance.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDateNaissance.Location = New System.Drawing.Point(4, 225)
        Me.LblDateNaissance.Name = "LblDateNaissance"
        Me.LblDateNaissance.Size = New System.Drawing.Size(100, 21)
        Me.LblDateNaissance.TabIndex = 39
        Me.LblDateNaissance.Text = "Date de Naissance"
        Appearance52.TextVAlignAsString = "Middle"
        Me.LblFax.Appearance = Appearance52
        Me.LblFax.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFax.Location = New System.Drawing.Point(6, 35)
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Size = New System.Drawing.Size(100, 21)
        Me.LblFax.TabIndex = 25
        Me.LblFax.Text = "Fax"
        '
        'ChpDateNaissance
        '
        Me.ChpDateNaissance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDateNaissance.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "DateNaissance", True))
        Me.ChpDateNaissance.Location = New System.Drawing.Point(112, 222)
        Me.ChpDateNaissance.Name = "ChpDateNaissance"
        Me.ChpDateNaissance.Size = New System.Drawing.Size(283, 21)
        Me.ChpDateNaissance.TabIndex = 40
        '
        'ChpFax
        '
        Me.ChpFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpFax.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Fax", True))
        Me.ChpFax.Location = New System.Drawing.Point(112, 35)
        Me.ChpFax.Name = "ChpFax"
        Me.ChpFax.Size = New System.Drawing.Size(284, 21)
        Me.ChpFax.TabIndex = 26
        '
        'CbPays
        '
        Me.CbPays.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbPays.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbPays.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Pays", True))
        Me.CbPays.DataSource = Me.BdsCodePays
        Me.CbPays.DisplayMember = "CountryName"
        Me.CbPays.LimitToList = True
        Me.CbPays.Location = New System.Drawing.Point(112, 249)
        Me.CbPays.MaxDropDownItems = 10
        Me.CbPays.Name = "CbPays"
        Me.CbPays.Size = New System.Drawing.Size(283, 21)
        Me.CbPays.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbPays.TabIndex = 42
        Me.CbPays.ValueMember = "CodeCountry"
        '
        'BdsCodePays
        '
        Me.BdsCodePays.DataMember = "sCom_CodePays"
        Me.BdsCodePays.DataSource = Me.Ds_Datas
        Appearance53.TextVAlignAsString = "Middle"
        Me.LblNatel.Appearance = Appearance53
        Me.LblNatel.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNatel.Location = New System.Drawing.Point(6, 62)
        Me.LblNatel.Name = "LblNatel"
        Me.LblNatel.Size = New System.Drawing.Size(100, 21)
        Me.LblNatel.TabIndex = 27
        Me.LblNatel.Text = "Natel"
        Appearance54.TextVAlignAsString = "Middle"
        Me.LblPays.Appearance = Appearance54
        Me.LblPays.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblPays.Location = New System.Drawing.Point(5, 250)
        Me.LblPays.Name = "LblPays"
        Me.LblPays.Size = New System.Drawing.Size(100, 21)
        Me.LblPays.TabIndex = 41
        Me.LblPays.Text = "Pays"
        '
        'ChpNatel
        '
        Me.ChpNatel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpNatel.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Natel", True))
        Me.ChpNatel.Location = New System.Drawing.Point(112, 62)
        Me.ChpNatel.Name = "ChpNatel"
        Me.ChpNatel.Size = New System.Drawing.Size(284, 21)
        Me.ChpNatel.TabIndex = 28
        '
        'CbIndice
        '
        Me.CbIndice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbIndice.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Indice", True))
        Me.CbIndice.Location = New System.Drawing.Point(112, 195)
        Me.CbIndice.Name = "CbIndice"
        Me.CbIndice.Size = New System.Drawing.Size(283, 21)
        Me.CbIndice.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbIndice.TabIndex = 38
        '
        'ChpEmail
        '
        Me.ChpEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        EditorButton2.Appearance = Appearance55
        EditorButton2.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ThemedSilverFlatThin
        EditorButton2.Key = "OpenEmail"
        Me.ChpEmail.ButtonsRight.Add(EditorButton2)
        Me.ChpEmail.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Email", True))
        Me.ChpEmail.Location = New System.Drawing.Point(112, 89)
        Me.ChpEmail.Name = "ChpEmail"
        Me.ChpEmail.Size = New System.Drawing.Size(284, 21)
        Me.ChpEmail.TabIndex = 30
        Appearance56.TextVAlignAsString = "Middle"
        Me.LblIndice.Appearance = Appearance56
        Me.LblIndice.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblIndice.Location = New System.Drawing.Point(5, 196)
        Me.LblIndice.Name = "LblIndice"
        Me.LblIndice.Size = New System.Drawing.Size(100, 21)
        Me.LblIndice.TabIndex = 37
        Me.LblIndice.Text = "Indice"
        Appearance57.TextVAlignAsString = "Middle"
        Me.LblURL.Appearance = Appearance57
        Me.LblURL.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblURL.Location = New System.Drawing.Point(6, 116)
        Me.LblURL.Name = "LblURL"
        Me.LblURL.Size = New System.Drawing.Size(100, 21)
        Me.LblURL.TabIndex = 31
        Me.LblURL.Text = "URL"
        Appearance58.TextVAlignAsString = "Middle"
        Me.LblCatégorie.Appearance = Appearance58
        Me.LblCatégorie.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCatégorie.Location = New System.Drawing.Point(5, 168)
        Me.LblCatégorie.Name = "LblCatégorie"
        Me.LblCatégorie.Size = New System.Drawing.Size(100, 21)
        Me.LblCatégorie.TabIndex = 35
        Me.LblCatégorie.Text = "Catégorie"
        '
        'ChpURL
        '
        Me.ChpURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpURL.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "URL", True))
        Me.ChpURL.Location = New System.Drawing.Point(112, 116)
        Me.ChpURL.Name = "ChpURL"
        Me.ChpURL.Size = New System.Drawing.Size(284, 21)
        Me.ChpURL.TabIndex = 32
        '
        'CbCatégorie
        '
        Me.CbCatégorie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbCatégorie.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbCatégorie.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Catégorie", True))
        Me.CbCatégorie.Location = New System.Drawing.Point(112, 170)
        Me.CbCatégorie.MaxDropDownItems = 10
        Me.CbCatégorie.Name = "CbCatégorie"
        Me.CbCatégorie.Size = New System.Drawing.Size(283, 21)
        Me.CbCatégorie.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbCatégorie.TabIndex = 36
        '
        'LkURL
        '
        Appearance59.BackColor = System.Drawing.Color.Transparent
        Me.LkURL.ActiveLinkAppearance = Appearance59
        Me.LkURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.BackColor = System.Drawing.Color.Transparent
        Appearance60.TextVAlignAsString = "Middle"
        Me.LkURL.Appearance = Appearance60
        Me.LkURL.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Appearance61.BackColor = System.Drawing.Color.Transparent
        Me.LkURL.LinkAppearance = Appearance61
        Me.LkURL.Location = New System.Drawing.Point(112, 143)
        Me.LkURL.Name = "LkURL"
        Me.LkURL.ShowTitleToolTips = False
        Me.LkURL.Size = New System.Drawing.Size(284, 21)
        Me.LkURL.TabIndex = 34
        Me.LkURL.TabStop = True
        Me.LkURL.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Url
        Me.LkURL.Value = ""
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ChpDateModification)
        Me.UltraTabPageControl2.Controls.Add(Me.ChpDateSaisie)
        Me.UltraTabPageControl2.Controls.Add(Me.LblDateModification)
        Me.UltraTabPageControl2.Controls.Add(Me.LblDateSaisie)
        Me.UltraTabPageControl2.Controls.Add(Me.LblCommentaires)
        Me.UltraTabPageControl2.Controls.Add(Me.ChpCommentaires)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(872, 278)
        Appearance62.TextHAlignAsString = "Right"
        Me.ChpDateModification.Appearance = Appearance62
        Me.ChpDateModification.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "DateModification", True))
        Me.ChpDateModification.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
        Me.ChpDateModification.Location = New System.Drawing.Point(109, 254)
        Me.ChpDateModification.Name = "ChpDateModification"
        Me.ChpDateModification.ReadOnly = True
        Me.ChpDateModification.Size = New System.Drawing.Size(110, 21)
        Me.ChpDateModification.TabIndex = 13
        Appearance63.TextHAlignAsString = "Right"
        Me.ChpDateSaisie.Appearance = Appearance63
        Me.ChpDateSaisie.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "DateSaisie", True))
        Me.ChpDateSaisie.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Never
        Me.ChpDateSaisie.Location = New System.Drawing.Point(109, 227)
        Me.ChpDateSaisie.Name = "ChpDateSaisie"
        Me.ChpDateSaisie.ReadOnly = True
        Me.ChpDateSaisie.Size = New System.Drawing.Size(110, 21)
        Me.ChpDateSaisie.TabIndex = 12
        Appearance64.TextVAlignAsString = "Middle"
        Me.LblDateModification.Appearance = Appearance64
        Me.LblDateModification.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDateModification.Location = New System.Drawing.Point(3, 255)
        Me.LblDateModification.Name = "LblDateModification"
        Me.LblDateModification.Size = New System.Drawing.Size(100, 21)
        Me.LblDateModification.TabIndex = 10
        Me.LblDateModification.Text = "Date Modification"
        Appearance65.TextVAlignAsString = "Middle"
        Me.LblDateSaisie.Appearance = Appearance65
        Me.LblDateSaisie.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDateSaisie.Location = New System.Drawing.Point(3, 227)
        Me.LblDateSaisie.Name = "LblDateSaisie"
        Me.LblDateSaisie.Size = New System.Drawing.Size(100, 21)
        Me.LblDateSaisie.TabIndex = 8
        Me.LblDateSaisie.Text = "Date de Saisie"
        Appearance66.TextVAlignAsString = "Middle"
        Me.LblCommentaires.Appearance = Appearance66
        Me.LblCommentaires.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCommentaires.Location = New System.Drawing.Point(3, 3)
        Me.LblCommentaires.Name = "LblCommentaires"
        Me.LblCommentaires.Size = New System.Drawing.Size(100, 21)
        Me.LblCommentaires.TabIndex = 6
        Me.LblCommentaires.Text = "Commentaires"
        '
        'ChpCommentaires
        '
        Me.ChpCommentaires.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpCommentaires.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsClient, "Commentaires", True))
        Me.ChpCommentaires.Location = New System.Drawing.Point(109, 3)
        Me.ChpCommentaires.Multiline = True
        Me.ChpCommentaires.Name = "ChpCommentaires"
        Me.ChpCommentaires.Size = New System.Drawing.Size(759, 218)
        Me.ChpCommentaires.TabIndex = 7
        '
        'BdnClient
        '
        Me.BdnClient.AddNewItem = Nothing
        Me.BdnClient.BindingSource = Me.BdsClient
        Me.BdnClient.CountItem = Me.BdnCountItem
        Me.BdnClient.DeleteItem = Me.BdnDeleteItem
        Me.BdnClient.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnMoveFirstItem, Me.BdnMovePreviousItem, Me.BindingNavigatorSeparator, Me.BdnPositionItem, Me.BdnCountItem, Me.BindingNavigatorSeparator1, Me.BdnMoveNextItem, Me.BdnMoveLastItem, Me.BindingNavigatorSeparator2, Me.BdnAddNewItem, Me.BdnDeleteItem, Me.ToolStripSeparator1, Me.BdnSaveItem, Me.BdnEscItem, Me.ToolStripSeparator2, Me.BdnImporte, Me.ToolStripSeparator3, Me.BdnFdClearAllFilter, Me.BdnImprime, Me.TsOptListClients})
        Me.BdnClient.Location = New System.Drawing.Point(0, 0)
        Me.BdnClient.MoveFirstItem = Me.BdnMoveFirstItem
        Me.BdnClient.MoveLastItem = Me.BdnMoveLastItem
        Me.BdnClient.MoveNextItem = Me.BdnMoveNextItem
        Me.BdnClient.MovePreviousItem = Me.BdnMovePreviousItem
        Me.BdnClient.Name = "BdnClient"
        Me.BdnClient.PositionItem = Me.BdnPositionItem
        Me.BdnClient.Size = New System.Drawing.Size(892, 25)
        Me.BdnClient.TabIndex = 2
        Me.BdnClient.Text = "BdnClient"
        '
        'BdnAddNewItem
        '
        Me.BdnAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnAddNewItem.Image = CType(resources.GetObject("BdnAddNewItem.Image"), System.Drawing.Image)
        Me.BdnAddNewItem.Name = "BdnAddNewItem"
        Me.BdnAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BdnAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnAddNewItem.Text = "Nouveau Client"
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
        Me.BdnDeleteItem.Text = "Supprimer Client"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BdnSaveItem
        '
        Me.BdnSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveItem.Enabled = False
        Me.BdnSaveItem.Image = CType(resources.GetObject("BdnSaveItem.Image"), System.Drawing.Image)
        Me.BdnSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnSaveItem.Name = "BdnSaveItem"
        Me.BdnSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnSaveItem.Text = "Enregistre"
        '
        'BdnEscItem
        '
        Me.BdnEscItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnEscItem.Enabled = False
        Me.BdnEscItem.Image = CType(resources.GetObject("BdnEscItem.Image"), System.Drawing.Image)
        Me.BdnEscItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnEscItem.Name = "BdnEscItem"
        Me.BdnEscItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnEscItem.Text = "Annuler"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnImporte
        '
        Me.BdnImporte.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BdnImporte.Image = CType(resources.GetObject("BdnImporte.Image"), System.Drawing.Image)
        Me.BdnImporte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnImporte.Name = "BdnImporte"
        Me.BdnImporte.Size = New System.Drawing.Size(53, 22)
        Me.BdnImporte.Text = "Importe"
        Me.BdnImporte.ToolTipText = "Importe"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BdnFdClearAllFilter
        '
        Me.BdnFdClearAllFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnFdClearAllFilter.Image = CType(resources.GetObject("BdnFdClearAllFilter.Image"), System.Drawing.Image)
        Me.BdnFdClearAllFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnFdClearAllFilter.Name = "BdnFdClearAllFilter"
        Me.BdnFdClearAllFilter.Size = New System.Drawing.Size(23, 22)
        Me.BdnFdClearAllFilter.Text = "ClearAllFilter"
        Me.BdnFdClearAllFilter.ToolTipText = "Supprime tous les filtres des listes"
        '
        'BdnImprime
        '
        Me.BdnImprime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnImprime.Image = CType(resources.GetObject("BdnImprime.Image"), System.Drawing.Image)
        Me.BdnImprime.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnImprime.Name = "BdnImprime"
        Me.BdnImprime.Size = New System.Drawing.Size(23, 22)
        Me.BdnImprime.Text = "Imprime"
        Me.BdnImprime.ToolTipText = "Imprime la liste"
        '
        'TsOptListClients
        '
        Me.TsOptListClients.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TsOptListClients.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsOptListClients.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsDetail, Me.TsDetailContacts, Me.TsDetailAffaires, Me.TsDetailContactsAffaires, Me.TsContacts, Me.TsAffaires})
        Me.TsOptListClients.Image = CType(resources.GetObject("TsOptListClients.Image"), System.Drawing.Image)
        Me.TsOptListClients.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsOptListClients.Name = "TsOptListClients"
        Me.TsOptListClients.Size = New System.Drawing.Size(125, 22)
        Me.TsOptListClients.Text = "Options liste Clients"
        '
        'TsDetail
        '
        Me.TsDetail.Checked = True
        Me.TsDetail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TsDetail.Name = "TsDetail"
        Me.TsDetail.Size = New System.Drawing.Size(261, 22)
        Me.TsDetail.Text = "Détail"
        '
        'TsDetailContacts
        '
        Me.TsDetailContacts.Name = "TsDetailContacts"
        Me.TsDetailContacts.Size = New System.Drawing.Size(261, 22)
        Me.TsDetailContacts.Text = "Détail + Contacts"
        '
        'TsDetailAffaires
        '
        Me.TsDetailAffaires.Name = "TsDetailAffaires"
        Me.TsDetailAffaires.Size = New System.Drawing.Size(261, 22)
        Me.TsDetailAffaires.Text = "Détail + Affaires/Objets"
        '
        'TsDetailContactsAffaires
        '
        Me.TsDetailContactsAffaires.Name = "TsDetailContactsAffaires"
        Me.TsDetailContactsAffaires.Size = New System.Drawing.Size(261, 22)
        Me.TsDetailContactsAffaires.Text = "Detail + Contacts  + Affaires/Objets"
        '
        'TsContacts
        '
        Me.TsContacts.Name = "TsContacts"
        Me.TsContacts.Size = New System.Drawing.Size(261, 22)
        Me.TsContacts.Text = "Contacts"
        '
        'TsAffaires
        '
        Me.TsAffaires.Name = "TsAffaires"
        Me.TsAffaires.Size = New System.Drawing.Size(261, 22)
        Me.TsAffaires.Text = "Affaires/Objets"
        '
        'GrpDétail
        '
        Me.GrpDétail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpDétail.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Me.GrpDétail.Controls.Add(Me.PanelDétail)
        Me.GrpDétail.ExpandedSize = New System.Drawing.Size(880, 330)
        Me.GrpDétail.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.CheckBox
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.Gray
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Me.GrpDétail.HeaderAppearance = Appearance6
        Me.GrpDétail.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftTop
        Me.GrpDétail.Location = New System.Drawing.Point(0, 30)
        Me.GrpDétail.Name = "GrpDétail"
        Me.GrpDétail.Size = New System.Drawing.Size(880, 330)
        Me.GrpDétail.TabIndex = 3
        Me.GrpDétail.Text = "Détail Client"
        Me.GrpDétail.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.GrpDétail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'PanelDétail
        '
        Me.PanelDétail.Controls.Add(Me.Tab)
        Me.PanelDétail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDétail.Location = New System.Drawing.Point(2, 24)
        Me.PanelDétail.Name = "PanelDétail"
        Me.PanelDétail.Size = New System.Drawing.Size(876, 304)
        Me.PanelDétail.TabIndex = 0
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Controls.Add(Me.UltraTabPageControl2)
        Me.Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab.Location = New System.Drawing.Point(0, 0)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(876, 304)
        Me.Tab.TabIndex = 33
        UltraTab6.Key = "Clients"
        UltraTab6.TabPage = Me.UltraTabPageControl1
        UltraTab6.Text = "Fiche principal"
        UltraTab7.Key = "ClientDivers"
        UltraTab7.TabPage = Me.UltraTabPageControl2
        UltraTab7.Text = "Divers"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(872, 278)
        '
        'GridClient
        '
        Me.GridClient.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridClient.ContextMenuStrip = Me.CtxMenuStrip
        Me.GridClient.DataSource = Me.BdsClient
        Appearance67.BackColor = System.Drawing.SystemColors.Window
        Appearance67.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridClient.DisplayLayout.Appearance = Appearance67
    End Sub
End Class
