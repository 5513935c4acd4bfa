Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Affiche la liste de débitage regroupée par Quantité", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitageRegroupe", -1)
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Imprime une liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise et tri la liste....", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance213 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitage", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim Appearance214 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance215 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance216 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance217 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance218 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance219 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Regrouper plusieurs objets dans une nouvelle liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance220 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Imprime une liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance221 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise et tri la liste....", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance222 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Importer une liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance223 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageRegroup.Appearance = Appearance1
        Me.OptDebitageRegroup.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageRegroup.BackColorInternal = System.Drawing.Color.Transparent
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageRegroup.CheckedAppearance = Appearance2
        Me.OptDebitageRegroup.Location = New System.Drawing.Point(6, 12)
        Me.OptDebitageRegroup.Name = "OptDebitageRegroup"
        Me.OptDebitageRegroup.Size = New System.Drawing.Size(334, 20)
        Me.OptDebitageRegroup.TabIndex = 0
        Me.OptDebitageRegroup.Text = "Affiche la liste de débitage regroupée par Quantité"
        UltraToolTipInfo1.ToolTipText = "Affiche la liste de débitage regroupée par Quantité"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptDebitageRegroup, UltraToolTipInfo1)
        Me.GridDebitageRegroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDebitageRegroup.CalcManager = Me.UltraCalcManager
        Me.GridDebitageRegroup.ContextMenuStrip = Me.MnuStripCommun
        Me.GridDebitageRegroup.DataSource = Me.BdsDebitageRegroup
        Appearance62.BackColor = System.Drawing.Color.Transparent
        Me.GridDebitageRegroup.DisplayLayout.Appearance = Appearance62
        Me.GridDebitageRegroup.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn54.Header.VisiblePosition = 0
        UltraGridColumn55.Header.VisiblePosition = 1
        UltraGridColumn56.Header.VisiblePosition = 2
        UltraGridColumn57.Header.VisiblePosition = 3
        UltraGridColumn58.Header.VisiblePosition = 4
        UltraGridColumn59.Header.VisiblePosition = 5
        UltraGridColumn60.Header.VisiblePosition = 6
        UltraGridColumn61.Header.VisiblePosition = 7
        UltraGridColumn62.Header.VisiblePosition = 8
        UltraGridColumn63.Header.VisiblePosition = 9
        UltraGridColumn64.Header.VisiblePosition = 10
        UltraGridColumn65.Header.VisiblePosition = 11
        UltraGridColumn66.Header.VisiblePosition = 12
        UltraGridColumn67.Header.VisiblePosition = 13
        UltraGridColumn68.Header.VisiblePosition = 14
        UltraGridColumn69.Header.VisiblePosition = 15
        UltraGridColumn70.Header.VisiblePosition = 16
        UltraGridColumn71.Header.VisiblePosition = 17
        UltraGridColumn72.Header.VisiblePosition = 18
        UltraGridColumn73.Header.VisiblePosition = 19
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73})
        Me.GridDebitageRegroup.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.GridDebitageRegroup.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance63.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance63.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance63.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridDebitageRegroup.DisplayLayout.CaptionAppearance = Appearance63
        Me.GridDebitageRegroup.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridDebitageRegroup.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridDebitageRegroup.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridDebitageRegroup.DisplayLayout.Override.EditCellAppearance = Appearance64
        Me.GridDebitageRegroup.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridDebitageRegroup.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridDebitageRegroup.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Appearance65.BackColor = System.Drawing.Color.White
        Appearance65.BorderColor = System.Drawing.Color.DarkGray
        Me.GridDebitageRegroup.DisplayLayout.Override.SummaryFooterAppearance = Appearance65
        Me.GridDebitageRegroup.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance66.BorderColor = System.Drawing.Color.Red
        Me.GridDebitageRegroup.DisplayLayout.Override.SummaryValueAppearance = Appearance66
        Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridDebitageRegroup.DisplayLayout.Override.TemplateAddRowAppearance = Appearance67
        Me.GridDebitageRegroup.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridDebitageRegroup.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridDebitageRegroup.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridDebitageRegroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDebitageRegroup.Location = New System.Drawing.Point(8, 160)
        Me.GridDebitageRegroup.Name = "GridDebitageRegroup"
        Me.GridDebitageRegroup.Size = New System.Drawing.Size(519, 279)
        Me.GridDebitageRegroup.TabIndex = 18
        Me.GridDebitageRegroup.Text = "Liste de débitage regroupée par Quantité"
        '
        'BdsDebitageRegroup
        '
        Me.BdsDebitageRegroup.DataMember = "sMat_EnteteToDebitageRegroupe"
        Me.BdsDebitageRegroup.DataSource = Me.BdsEntete
        '
        'GrpDebitageSort
        '
        Me.GrpDebitageSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance68.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpDebitageSort.ContentAreaAppearance = Appearance68
        Me.GrpDebitageSort.Controls.Add(Me.OptDebitageSort)
        Me.GrpDebitageSort.Location = New System.Drawing.Point(846, 318)
        Me.GrpDebitageSort.Name = "GrpDebitageSort"
        Me.GrpDebitageSort.Size = New System.Drawing.Size(120, 118)
        Me.GrpDebitageSort.TabIndex = 16
        Me.GrpDebitageSort.Text = "Tri colonnes :"
        Me.GrpDebitageSort.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptDebitageSort
        '
        Me.OptDebitageSort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance69.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageSort.Appearance = Appearance69
        Me.OptDebitageSort.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageSort.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptDebitageSort.CheckedIndex = 1
        Appearance70.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageSort.ItemAppearance = Appearance70
        Me.OptDebitageSort.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Aucun"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Standard"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Dési,Dim,Long"
        ValueListItem4.DataValue = 3
        ValueListItem4.DisplayText = "Tarif,Tronc"
        ValueListItem5.DataValue = 4
        ValueListItem5.DisplayText = "Tarif,Dim"
        Me.OptDebitageSort.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5})
        Me.OptDebitageSort.ItemSpacingHorizontal = 3
        Me.OptDebitageSort.ItemSpacingVertical = 3
        Me.OptDebitageSort.Location = New System.Drawing.Point(5, 21)
        Me.OptDebitageSort.Name = "OptDebitageSort"
        Me.OptDebitageSort.Size = New System.Drawing.Size(110, 92)
        Me.OptDebitageSort.TabIndex = 1
        Me.OptDebitageSort.Text = "Standard"
        '
        'GrpOptDebitageTotal
        '
        Me.GrpOptDebitageTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpOptDebitageTotal.ContentAreaAppearance = Appearance71
        Me.GrpOptDebitageTotal.Controls.Add(Me.OptDebitageTotal)
        Me.GrpOptDebitageTotal.Location = New System.Drawing.Point(846, 83)
        Me.GrpOptDebitageTotal.Name = "GrpOptDebitageTotal"
        Me.GrpOptDebitageTotal.Size = New System.Drawing.Size(120, 89)
        Me.GrpOptDebitageTotal.TabIndex = 15
        Me.GrpOptDebitageTotal.Text = "Total sur Montant :"
        Me.GrpOptDebitageTotal.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptDebitageTotal
        '
        Appearance72.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageTotal.Appearance = Appearance72
        Me.OptDebitageTotal.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageTotal.BackColorInternal = System.Drawing.Color.Transparent
        Appearance73.BackColor = System.Drawing.Color.Transparent
        Me.OptDebitageTotal.ItemAppearance = Appearance73
        Me.OptDebitageTotal.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem6.DataValue = 0
        ValueListItem6.DisplayText = "PrixNet"
        ValueListItem7.DataValue = 1
        ValueListItem7.DisplayText = "PrixBrut"
        ValueListItem8.DataValue = 2
        ValueListItem8.DisplayText = "PrixPrefab"
        Me.OptDebitageTotal.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7, ValueListItem8})
        Me.OptDebitageTotal.ItemSpacingHorizontal = 3
        Me.OptDebitageTotal.ItemSpacingVertical = 3
        Me.OptDebitageTotal.Location = New System.Drawing.Point(5, 21)
        Me.OptDebitageTotal.Name = "OptDebitageTotal"
        Me.OptDebitageTotal.Size = New System.Drawing.Size(110, 62)
        Me.OptDebitageTotal.TabIndex = 0
        '
        'GrpDebitageCols
        '
        Me.GrpDebitageCols.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpDebitageCols.ContentAreaAppearance = Appearance74
        Me.GrpDebitageCols.Controls.Add(Me.OptDColMerge)
        Me.GrpDebitageCols.Controls.Add(Me.OptDColPrixPrefab)
        Me.GrpDebitageCols.Controls.Add(Me.OptDColPrixBrut)
        Me.GrpDebitageCols.Controls.Add(Me.OptDColPrixNet)
        Me.GrpDebitageCols.Controls.Add(Me.OptDcolCAN)
        Me.GrpDebitageCols.Location = New System.Drawing.Point(846, 178)
        Me.GrpDebitageCols.Name = "GrpDebitageCols"
        Me.GrpDebitageCols.Size = New System.Drawing.Size(120, 134)
        Me.GrpDebitageCols.TabIndex = 14
        Me.GrpDebitageCols.Text = "Afficher colonnes :"
        Me.GrpDebitageCols.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptDColMerge
        '
        Appearance75.BackColor = System.Drawing.Color.Transparent
        Appearance75.ForeColor = System.Drawing.Color.Red
        Me.OptDColMerge.Appearance = Appearance75
        Me.OptDColMerge.BackColor = System.Drawing.Color.Transparent
        Me.OptDColMerge.BackColorInternal = System.Drawing.Color.Transparent
        Appearance76.BackColor = System.Drawing.Color.Transparent
        Me.OptDColMerge.CheckedAppearance = Appearance76
        Me.OptDColMerge.Location = New System.Drawing.Point(5, 108)
        Me.OptDColMerge.Name = "OptDColMerge"
        Me.OptDColMerge.Size = New System.Drawing.Size(110, 20)
        Me.StatusBar.SetStatusBarText(Me.OptDColMerge, "Fusionner les colonnes identiques")
        Me.OptDColMerge.TabIndex = 5
        Me.OptDColMerge.Text = "Fusionner"
        '
        'OptDColPrixPrefab
        '
        Appearance77.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixPrefab.Appearance = Appearance77
        Me.OptDColPrixPrefab.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixPrefab.BackColorInternal = System.Drawing.Color.Transparent
        Appearance78.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixPrefab.CheckedAppearance = Appearance78
        Me.OptDColPrixPrefab.Location = New System.Drawing.Point(5, 86)
        Me.OptDColPrixPrefab.Name = "OptDColPrixPrefab"
        Me.OptDColPrixPrefab.Size = New System.Drawing.Size(110, 20)
        Me.OptDColPrixPrefab.TabIndex = 3
        Me.OptDColPrixPrefab.Text = "PrixPrefab"
        '
        'OptDColPrixBrut
        '
        Appearance79.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixBrut.Appearance = Appearance79
        Me.OptDColPrixBrut.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixBrut.BackColorInternal = System.Drawing.Color.Transparent
        Appearance80.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixBrut.CheckedAppearance = Appearance80
        Me.OptDColPrixBrut.Location = New System.Drawing.Point(5, 64)
        Me.OptDColPrixBrut.Name = "OptDColPrixBrut"
        Me.OptDColPrixBrut.Size = New System.Drawing.Size(110, 20)
        Me.OptDColPrixBrut.TabIndex = 2
        Me.OptDColPrixBrut.Text = "PrixBrut"
        '
        'OptDColPrixNet
        '
        Appearance81.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixNet.Appearance = Appearance81
        Me.OptDColPrixNet.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixNet.BackColorInternal = System.Drawing.Color.Transparent
        Appearance82.BackColor = System.Drawing.Color.Transparent
        Me.OptDColPrixNet.CheckedAppearance = Appearance82
        Me.OptDColPrixNet.Location = New System.Drawing.Point(5, 42)
        Me.OptDColPrixNet.Name = "OptDColPrixNet"
        Me.OptDColPrixNet.Size = New System.Drawing.Size(110, 20)
        Me.OptDColPrixNet.TabIndex = 1
        Me.OptDColPrixNet.Text = "PrixNet"
        '
        'OptDcolCAN
        '
        Appearance83.BackColor = System.Drawing.Color.Transparent
        Me.OptDcolCAN.Appearance = Appearance83
        Me.OptDcolCAN.BackColor = System.Drawing.Color.Transparent
        Me.OptDcolCAN.BackColorInternal = System.Drawing.Color.Transparent
        Appearance84.BackColor = System.Drawing.Color.Transparent
        Me.OptDcolCAN.CheckedAppearance = Appearance84
        Me.OptDcolCAN.Location = New System.Drawing.Point(5, 22)
        Me.OptDcolCAN.Name = "OptDcolCAN"
        Me.OptDcolCAN.Size = New System.Drawing.Size(110, 20)
        Me.OptDcolCAN.TabIndex = 0
        Me.OptDcolCAN.Text = "CAN"
        '
        'BtnImpDebitage
        '
        Me.BtnImpDebitage.AcceptsFocus = False
        Me.BtnImpDebitage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance85.Image = My.Resources.Resources.Print
        Appearance85.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnImpDebitage.Appearance = Appearance85
        Me.BtnImpDebitage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnImpDebitage.Location = New System.Drawing.Point(846, 45)
        Me.BtnImpDebitage.Name = "BtnImpDebitage"
        Me.BtnImpDebitage.Size = New System.Drawing.Size(120, 32)
        Me.BtnImpDebitage.TabIndex = 13
        Me.BtnImpDebitage.Text = "&Imprimer"
        UltraToolTipInfo2.ToolTipText = "Imprime une liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpDebitage, UltraToolTipInfo2)
        '
        'BtnActualiseDébitage
        '
        Me.BtnActualiseDébitage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance86.Image = CType(resources.GetObject("Appearance144.Image"), Object)
        Appearance86.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnActualiseDébitage.Appearance = Appearance86
        Me.BtnActualiseDébitage.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnActualiseDébitage.Location = New System.Drawing.Point(846, 5)
        Me.BtnActualiseDébitage.Name = "BtnActualiseDébitage"
        Me.BtnActualiseDébitage.Size = New System.Drawing.Size(120, 34)
        Me.BtnActualiseDébitage.TabIndex = 10
        Me.BtnActualiseDébitage.Text = "&Actualise"
        UltraToolTipInfo3.ToolTipText = "Actualise et tri la liste...."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnActualiseDébitage, UltraToolTipInfo3)
        '
        'GridDebitage
        '
        Me.GridDebitage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDebitage.CalcManager = Me.UltraCalcManager
        Me.GridDebitage.ContextMenuStrip = Me.MnuStripCommun
        Me.GridDebitage.DataSource = Me.BdsDebitage
        Appearance213.BackColor = System.Drawing.Color.Transparent
        Me.GridDebitage.DisplayLayout.Appearance = Appearance213
        Me.GridDebitage.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn20.Header.VisiblePosition = 2
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn4.Header.VisiblePosition = 4
        UltraGridColumn5.Header.VisiblePosition = 5
        UltraGridColumn6.Header.VisiblePosition = 6
        UltraGridColumn7.Header.VisiblePosition = 7
        UltraGridColumn8.Header.VisiblePosition = 8
        UltraGridColumn9.Header.VisiblePosition = 9
        UltraGridColumn10.Header.VisiblePosition = 10
        UltraGridColumn11.Header.VisiblePosition = 11
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn13.Header.VisiblePosition = 13
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn16.Header.VisiblePosition = 16
        UltraGridColumn17.Header.VisiblePosition = 17
        UltraGridColumn18.Header.VisiblePosition = 18
        UltraGridColumn19.Header.VisiblePosition = 19
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn20, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19})
        UltraGridBand6.SummaryFooterCaption = "Totaux"
        Me.GridDebitage.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.GridDebitage.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance214.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance214.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance214.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridDebitage.DisplayLayout.CaptionAppearance = Appearance214
        Me.GridDebitage.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridDebitage.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridDebitage.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Appearance215.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridDebitage.DisplayLayout.Override.EditCellAppearance = Appearance215
        Me.GridDebitage.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridDebitage.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridDebitage.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Appearance216.BackColor = System.Drawing.SystemColors.Window
        Me.GridDebitage.DisplayLayout.Override.SummaryFooterAppearance = Appearance216
        Me.GridDebitage.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance217.BorderColor = System.Drawing.Color.Red
        Me.GridDebitage.DisplayLayout.Override.SummaryValueAppearance = Appearance217
        Appearance218.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridDebitage.DisplayLayout.Override.TemplateAddRowAppearance = Appearance218
        Me.GridDebitage.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridDebitage.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridDebitage.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridDebitage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridDebitage.Location = New System.Drawing.Point(3, 45)
        Me.GridDebitage.Name = "GridDebitage"
        Me.GridDebitage.Size = New System.Drawing.Size(837, 452)
        Me.GridDebitage.TabIndex = 1
        Me.GridDebitage.Text = "Liste de Débitage"
        Me.GridDebitage.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'BdsDebitage
        '
        Me.BdsDebitage.DataMember = "sMat_EnteteToDebitage"
        Me.BdsDebitage.DataSource = Me.BdsEntete
        Me.BdsDebitage.Sort = ""
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.BtnGroupMat)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnImpObjet)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnActualiseObjet)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnImportObjet)
        Me.UltraTabPageControl1.Controls.Add(Me.GridObjets)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(971, 500)
        '
        'BtnGroupMat
        '
        Me.BtnGroupMat.AcceptsFocus = False
        Me.BtnGroupMat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance219.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        Appearance219.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnGroupMat.Appearance = Appearance219
        Me.BtnGroupMat.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnGroupMat.Enabled = False
        Me.BtnGroupMat.Location = New System.Drawing.Point(846, 84)
        Me.BtnGroupMat.Name = "BtnGroupMat"
        Me.BtnGroupMat.Size = New System.Drawing.Size(120, 32)
        Me.BtnGroupMat.TabIndex = 4
        Me.BtnGroupMat.Text = "&Grouper"
        UltraToolTipInfo4.ToolTipText = "Regrouper plusieurs objets dans une nouvelle liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnGroupMat, UltraToolTipInfo4)
        '
        'BtnImpObjet
        '
        Me.BtnImpObjet.AcceptsFocus = False
        Me.BtnImpObjet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance220.Image = My.Resources.Resources.Print
        Appearance220.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnImpObjet.Appearance = Appearance220
        Me.BtnImpObjet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnImpObjet.Location = New System.Drawing.Point(846, 122)
        Me.BtnImpObjet.Name = "BtnImpObjet"
        Me.BtnImpObjet.Size = New System.Drawing.Size(120, 32)
        Me.BtnImpObjet.TabIndex = 3
        Me.BtnImpObjet.Text = "&Imprimer"
        UltraToolTipInfo5.ToolTipText = "Imprime une liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpObjet, UltraToolTipInfo5)
        Me.BtnImpObjet.Visible = False
        '
        'BtnActualiseObjet
        '
        Me.BtnActualiseObjet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance221.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        Appearance221.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnActualiseObjet.Appearance = Appearance221
        Me.BtnActualiseObjet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnActualiseObjet.Location = New System.Drawing.Point(846, 5)
        Me.BtnActualiseObjet.Name = "BtnActualiseObjet"
        Me.BtnActualiseObjet.Size = New System.Drawing.Size(120, 34)
        Me.BtnActualiseObjet.TabIndex = 1
        Me.BtnActualiseObjet.Text = "&Actualise"
        UltraToolTipInfo6.ToolTipText = "Actualise et tri la liste...."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnActualiseObjet, UltraToolTipInfo6)
        '
        'BtnImportObjet
        '
        Me.BtnImportObjet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance222.Image = CType(resources.GetObject("Appearance64.Image"), Object)
        Appearance222.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnImportObjet.Appearance = Appearance222
        Me.BtnImportObjet.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPButton
        Me.BtnImportObjet.Location = New System.Drawing.Point(846, 45)
        Me.BtnImportObjet.Name = "BtnImportObjet"
        Me.BtnImportObjet.Size = New System.Drawing.Size(120, 33)
        Me.BtnImportObjet.TabIndex = 2
        Me.BtnImportObjet.Text = "&Importe"
        UltraToolTipInfo7.ToolTipText = "Importer une liste..."
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImportObjet, UltraToolTipInfo7)
        '
        'GridObjets
        '
        Me.GridObjets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridObjets.CalcManager = Me.UltraCalcManager
        Me.GridObjets.ContextMenuStrip = Me.MnuStripCommun
        Me.GridObjets.DataSource = Me.BdsEntete
        Appearance223.BackColor = System.Drawing.Color.Transparent
        Me.GridObjets.DisplayLayout.Appearance = Appearance223
        Me.GridObjets.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub

End Class
