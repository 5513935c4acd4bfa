Imports Infragistics.Win.CalcEngine
Imports Infragistics.Win.UltraWinCalcManager
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolTip

Partial Class CFsMateriel
  Inherits System.Windows.Forms.Form

  'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
  'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
  'Ne la modifiez pas à l'aide de l'éditeur de code.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponentPart2()
    Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CFsMateriel))
    Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise et tri la liste....", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Imprime une liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToMateriel", -1)
    Dim UltraGridColumn155 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
    Dim UltraGridColumn156 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
    Dim UltraGridColumn157 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
    Dim UltraGridColumn158 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
    Dim UltraGridColumn159 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
    Dim UltraGridColumn160 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
    Dim UltraGridColumn161 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
    Dim UltraGridColumn162 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
    Dim UltraGridColumn163 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
    Dim UltraGridColumn164 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
    Dim UltraGridColumn165 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
    Dim UltraGridColumn166 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
    Dim UltraGridColumn167 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
    Dim UltraGridColumn168 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
    Dim UltraGridColumn169 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
    Dim UltraGridColumn170 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
    Dim UltraGridColumn171 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
    Dim UltraGridColumn172 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
    Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Actualise et tri la liste....", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Imprime une liste...", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToPrefabrication", -1)
    Dim UltraGridColumn173 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
    Dim UltraGridColumn174 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
    Dim UltraGridColumn175 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
    Dim UltraGridColumn176 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
    Dim UltraGridColumn177 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
    Dim UltraGridColumn178 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
    Dim UltraGridColumn179 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
    Dim UltraGridColumn180 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
    Dim UltraGridColumn181 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
    Dim UltraGridColumn182 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
    Dim UltraGridColumn183 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
    Dim UltraGridColumn184 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
    Dim UltraGridColumn185 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
    Dim UltraGridColumn186 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
    Dim UltraGridColumn187 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
    Dim UltraGridColumn188 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
    Dim UltraGridColumn189 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
    Dim UltraGridColumn190 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
    Dim UltraGridColumn191 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
    Dim UltraGridColumn192 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
    Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpFmMateriel.ContentAreaAppearance = Appearance30
    Me.GrpFmMateriel.Controls.Add(Me.CkFmMateriel)
    Appearance31.BackColor = System.Drawing.Color.Red
    Appearance31.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.GrpFmMateriel.HeaderAppearance = Appearance31
    Me.GrpFmMateriel.Location = New System.Drawing.Point(846, 314)
    Me.GrpFmMateriel.Name = "GrpFmMateriel"
    Me.GrpFmMateriel.Size = New System.Drawing.Size(120, 183)
    Me.GrpFmMateriel.TabIndex = 9
    Me.GrpFmMateriel.Text = "Majorations"
    Me.GrpFmMateriel.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance32.BackColor = System.Drawing.Color.Transparent
    Me.CkFmMateriel.Appearance = Appearance32
    Me.CkFmMateriel.BackColor = System.Drawing.Color.Transparent
    Me.CkFmMateriel.BackColorInternal = System.Drawing.Color.Transparent
    Appearance33.BackColor = System.Drawing.Color.Transparent
    Me.CkFmMateriel.CheckedAppearance = Appearance33
    Me.CkFmMateriel.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BdsEntete, "MajorationMat", True))
    Me.CkFmMateriel.Location = New System.Drawing.Point(5, 22)
    Me.CkFmMateriel.Name = "CkFmMateriel"
    Me.CkFmMateriel.Size = New System.Drawing.Size(110, 20)
    Me.CkFmMateriel.TabIndex = 0
    Me.CkFmMateriel.Text = "Majoration"
    Me.BtnActualiseMateriel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance34.Image = CType(resources.GetObject("Appearance10.Image"), Object)
    Appearance34.ImageHAlign = Infragistics.Win.HAlign.Center
    Me.BtnActualiseMateriel.Appearance = Appearance34
    Me.BtnActualiseMateriel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
    Me.BtnActualiseMateriel.Location = New System.Drawing.Point(846, 5)
    Me.BtnActualiseMateriel.Name = "BtnActualiseMateriel"
    Me.BtnActualiseMateriel.Size = New System.Drawing.Size(120, 34)
    Me.BtnActualiseMateriel.TabIndex = 8
    Me.BtnActualiseMateriel.Text = "&Actualise"
    UltraToolTipInfo4.ToolTipText = "Actualise et tri la liste...."
    Me.UltraToolTipManager.SetUltraToolTip(Me.BtnActualiseMateriel, UltraToolTipInfo4)
    Me.GrpMatCols.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpMatCols.ContentAreaAppearance = Appearance35
    Me.GrpMatCols.Controls.Add(Me.OptMColMerge)
    Me.GrpMatCols.Controls.Add(Me.OptMColPrixPrefab)
    Me.GrpMatCols.Controls.Add(Me.OptMColPrixBrut)
    Me.GrpMatCols.Controls.Add(Me.OptMColPrixNet)
    Me.GrpMatCols.Controls.Add(Me.OptMcolCAN)
    Me.GrpMatCols.Location = New System.Drawing.Point(846, 178)
    Me.GrpMatCols.Name = "GrpMatCols"
    Me.GrpMatCols.Size = New System.Drawing.Size(120, 131)
    Me.GrpMatCols.TabIndex = 7
    Me.GrpMatCols.Text = "Afficher colonnes :"
    Me.GrpMatCols.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance36.BackColor = System.Drawing.Color.Transparent
    Appearance36.ForeColor = System.Drawing.Color.Red
    Me.OptMColMerge.Appearance = Appearance36
    Me.OptMColMerge.BackColor = System.Drawing.Color.Transparent
    Me.OptMColMerge.BackColorInternal = System.Drawing.Color.Transparent
    Appearance37.BackColor = System.Drawing.Color.Transparent
    Me.OptMColMerge.CheckedAppearance = Appearance37
    Me.OptMColMerge.Location = New System.Drawing.Point(5, 106)
    Me.OptMColMerge.Name = "OptMColMerge"
    Me.OptMColMerge.Size = New System.Drawing.Size(110, 20)
    Me.StatusBar.SetStatusBarText(Me.OptMColMerge, "Fusionner les colonnes identiques")
    Me.OptMColMerge.TabIndex = 5
    Me.OptMColMerge.Text = "Fusionner"
    Appearance38.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixPrefab.Appearance = Appearance38
    Me.OptMColPrixPrefab.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixPrefab.BackColorInternal = System.Drawing.Color.Transparent
    Appearance39.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixPrefab.CheckedAppearance = Appearance39
    Me.OptMColPrixPrefab.Location = New System.Drawing.Point(5, 86)
    Me.OptMColPrixPrefab.Name = "OptMColPrixPrefab"
    Me.OptMColPrixPrefab.Size = New System.Drawing.Size(110, 20)
    Me.OptMColPrixPrefab.TabIndex = 3
    Me.OptMColPrixPrefab.Text = "PrixPrefab"
    Appearance40.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixBrut.Appearance = Appearance40
    Me.OptMColPrixBrut.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixBrut.BackColorInternal = System.Drawing.Color.Transparent
    Appearance41.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixBrut.CheckedAppearance = Appearance41
    Me.OptMColPrixBrut.Location = New System.Drawing.Point(5, 64)
    Me.OptMColPrixBrut.Name = "OptMColPrixBrut"
    Me.OptMColPrixBrut.Size = New System.Drawing.Size(110, 20)
    Me.OptMColPrixBrut.TabIndex = 2
    Me.OptMColPrixBrut.Text = "PrixBrut"
    Appearance42.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixNet.Appearance = Appearance42
    Me.OptMColPrixNet.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixNet.BackColorInternal = System.Drawing.Color.Transparent
    Appearance43.BackColor = System.Drawing.Color.Transparent
    Me.OptMColPrixNet.CheckedAppearance = Appearance43
    Me.OptMColPrixNet.Location = New System.Drawing.Point(5, 42)
    Me.OptMColPrixNet.Name = "OptMColPrixNet"
    Me.OptMColPrixNet.Size = New System.Drawing.Size(110, 20)
    Me.OptMColPrixNet.TabIndex = 1
    Me.OptMColPrixNet.Text = "PrixNet"
    Appearance44.BackColor = System.Drawing.Color.Transparent
    Me.OptMcolCAN.Appearance = Appearance44
    Me.OptMcolCAN.BackColor = System.Drawing.Color.Transparent
    Me.OptMcolCAN.BackColorInternal = System.Drawing.Color.Transparent
    Appearance45.BackColor = System.Drawing.Color.Transparent
    Me.OptMcolCAN.CheckedAppearance = Appearance45
    Me.OptMcolCAN.Location = New System.Drawing.Point(5, 22)
    Me.OptMcolCAN.Name = "OptMcolCAN"
    Me.OptMcolCAN.Size = New System.Drawing.Size(110, 20)
    Me.OptMcolCAN.TabIndex = 0
    Me.OptMcolCAN.Text = "CAN"
    Me.GrpOptMatTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpOptMatTotal.ContentAreaAppearance = Appearance46
    Me.GrpOptMatTotal.Controls.Add(Me.OptMatTotal)
    Me.GrpOptMatTotal.Location = New System.Drawing.Point(846, 83)
    Me.GrpOptMatTotal.Name = "GrpOptMatTotal"
    Me.GrpOptMatTotal.Size = New System.Drawing.Size(120, 89)
    Me.GrpOptMatTotal.TabIndex = 2
    Me.GrpOptMatTotal.Text = "Total sur Montant :"
    Me.GrpOptMatTotal.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance47.BackColor = System.Drawing.Color.Transparent
    Me.OptMatTotal.Appearance = Appearance47
    Me.OptMatTotal.BackColor = System.Drawing.Color.Transparent
    Me.OptMatTotal.BackColorInternal = System.Drawing.Color.Transparent
    Appearance48.BackColor = System.Drawing.Color.Transparent
    Me.OptMatTotal.ItemAppearance = Appearance48
    Me.OptMatTotal.ItemOrigin = New System.Drawing.Point(3, 3)
    ValueListItem10.DataValue = 0
    ValueListItem10.DisplayText = "PrixNet"
    ValueListItem11.DataValue = 1
    ValueListItem11.DisplayText = "PrixBrut"
    ValueListItem12.DataValue = 2
    ValueListItem12.DisplayText = "PrixPrefab"
    Me.OptMatTotal.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem10, ValueListItem11, ValueListItem12})
    Me.OptMatTotal.ItemSpacingHorizontal = 3
    Me.OptMatTotal.ItemSpacingVertical = 3
    Me.OptMatTotal.Location = New System.Drawing.Point(5, 21)
    Me.OptMatTotal.Name = "OptMatTotal"
    Me.OptMatTotal.Size = New System.Drawing.Size(110, 62)
    Me.OptMatTotal.TabIndex = 0
    Me.BtnImpMateriel.AcceptsFocus = False
    Me.BtnImpMateriel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance49.Image = Global.LanvoVia.My.Resources.Resources.Print
    Appearance49.ImageHAlign = Infragistics.Win.HAlign.Center
    Me.BtnImpMateriel.Appearance = Appearance49
    Me.BtnImpMateriel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
    Me.BtnImpMateriel.Location = New System.Drawing.Point(846, 45)
    Me.BtnImpMateriel.Name = "BtnImpMateriel"
    Me.BtnImpMateriel.Size = New System.Drawing.Size(120, 32)
    Me.BtnImpMateriel.TabIndex = 1
    Me.BtnImpMateriel.Text = "&Imprimer"
    UltraToolTipInfo5.ToolTipText = "Imprime une liste..."
    Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpMateriel, UltraToolTipInfo5)
    Me.GridMateriel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GridMateriel.CalcManager = Me.UltraCalcManager
    Me.GridMateriel.ContextMenuStrip = Me.MnuStripCommun
    Me.GridMateriel.DataSource = Me.BdsMateriel
    Appearance50.BackColor = System.Drawing.Color.Transparent
    Me.GridMateriel.DisplayLayout.Appearance = Appearance50
    Me.GridMateriel.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    UltraGridColumn155.Header.VisiblePosition = 0
    UltraGridColumn156.Header.VisiblePosition = 1
    UltraGridColumn157.Header.VisiblePosition = 2
    UltraGridColumn158.Header.VisiblePosition = 3
    UltraGridColumn159.Header.VisiblePosition = 4
    UltraGridColumn160.Header.VisiblePosition = 5
    UltraGridColumn161.Header.VisiblePosition = 6
    UltraGridColumn162.Header.VisiblePosition = 7
    UltraGridColumn163.Header.VisiblePosition = 8
    UltraGridColumn164.Header.VisiblePosition = 9
    UltraGridColumn165.Header.VisiblePosition = 10
    UltraGridColumn166.Header.VisiblePosition = 11
    UltraGridColumn167.Header.VisiblePosition = 12
    UltraGridColumn168.Header.VisiblePosition = 13
    UltraGridColumn169.Header.VisiblePosition = 14
    UltraGridColumn170.Header.VisiblePosition = 15
    UltraGridColumn171.Header.VisiblePosition = 16
    UltraGridColumn172.Header.VisiblePosition = 17
    UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn155, UltraGridColumn156, UltraGridColumn157, UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn161, UltraGridColumn162, UltraGridColumn163, UltraGridColumn164, UltraGridColumn165, UltraGridColumn166, UltraGridColumn167, UltraGridColumn168, UltraGridColumn169, UltraGridColumn170, UltraGridColumn171, UltraGridColumn172})
    UltraGridBand4.SummaryFooterCaption = ""
    Me.GridMateriel.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
    Me.GridMateriel.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
    Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
    Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Me.GridMateriel.DisplayLayout.CaptionAppearance = Appearance51
    Me.GridMateriel.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridMateriel.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
    Me.GridMateriel.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
    Me.GridMateriel.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
    Me.GridMateriel.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
    Me.GridMateriel.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
    Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.GridMateriel.DisplayLayout.Override.EditCellAppearance = Appearance52
    Me.GridMateriel.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.GridMateriel.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
    Me.GridMateriel.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
    Appearance53.BackColor = System.Drawing.Color.White
    Appearance53.BorderColor = System.Drawing.Color.DarkGray
    Me.GridMateriel.DisplayLayout.Override.SummaryFooterAppearance = Appearance53
    Me.GridMateriel.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
    Appearance54.BackColor = System.Drawing.Color.White
    Appearance54.BorderColor = System.Drawing.Color.Red
    Me.GridMateriel.DisplayLayout.Override.SummaryValueAppearance = Appearance54
    Appearance55.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GridMateriel.DisplayLayout.Override.TemplateAddRowAppearance = Appearance55
    Me.GridMateriel.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.GridMateriel.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    Me.GridMateriel.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
    Me.GridMateriel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GridMateriel.Location = New System.Drawing.Point(3, 5)
    Me.GridMateriel.Name = "GridMateriel"
    Me.GridMateriel.Size = New System.Drawing.Size(837, 492)
    Me.GridMateriel.TabIndex = 0
    Me.GridMateriel.Text = "Liste de sortie Materiel"
    Me.GridMateriel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.BdsMateriel.DataMember = "sMat_EnteteToMateriel"
    Me.BdsMateriel.DataSource = Me.BdsEntete
    Me.TbPrefabrication.Controls.Add(Me.GrpFmPrefabrication)
    Me.TbPrefabrication.Controls.Add(Me.GrpPrefSort)
    Me.TbPrefabrication.Controls.Add(Me.BtnActualisePrefabrication)
    Me.TbPrefabrication.Controls.Add(Me.GrpOptPrefTotal)
    Me.TbPrefabrication.Controls.Add(Me.GrpPrefCols)
    Me.TbPrefabrication.Controls.Add(Me.BtnImpPrefabrication)
    Me.TbPrefabrication.Controls.Add(Me.GridPrefabrication)
    Me.TbPrefabrication.Location = New System.Drawing.Point(-10000, -10000)
    Me.TbPrefabrication.Name = "TbPrefabrication"
    Me.TbPrefabrication.Size = New System.Drawing.Size(971, 500)
    Me.GrpFmPrefabrication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance56.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpFmPrefabrication.ContentAreaAppearance = Appearance56
    Me.GrpFmPrefabrication.Controls.Add(Me.CkFmPrefabrication)
    Appearance57.BackColor = System.Drawing.Color.Red
    Appearance57.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
    Me.GrpFmPrefabrication.HeaderAppearance = Appearance57
    Me.GrpFmPrefabrication.Location = New System.Drawing.Point(846, 442)
    Me.GrpFmPrefabrication.Name = "GrpFmPrefabrication"
    Me.GrpFmPrefabrication.Size = New System.Drawing.Size(120, 55)
    Me.GrpFmPrefabrication.TabIndex = 12
    Me.GrpFmPrefabrication.Text = "Majorations"
    Me.GrpFmPrefabrication.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance58.BackColor = System.Drawing.Color.Transparent
    Me.CkFmPrefabrication.Appearance = Appearance58
    Me.CkFmPrefabrication.BackColor = System.Drawing.Color.Transparent
    Me.CkFmPrefabrication.BackColorInternal = System.Drawing.Color.Transparent
    Appearance59.BackColor = System.Drawing.Color.Transparent
    Me.CkFmPrefabrication.CheckedAppearance = Appearance59
    Me.CkFmPrefabrication.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BdsEntete, "MajorationPref", True))
    Me.CkFmPrefabrication.Location = New System.Drawing.Point(5, 22)
    Me.CkFmPrefabrication.Name = "CkFmPrefabrication"
    Me.CkFmPrefabrication.Size = New System.Drawing.Size(110, 20)
    Me.CkFmPrefabrication.TabIndex = 0
    Me.CkFmPrefabrication.Text = "Majoration"
    Me.GrpPrefSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance60.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpPrefSort.ContentAreaAppearance = Appearance60
    Me.GrpPrefSort.Controls.Add(Me.OptPrefSort)
    Me.GrpPrefSort.Location = New System.Drawing.Point(846, 318)
    Me.GrpPrefSort.Name = "GrpPrefSort"
    Me.GrpPrefSort.Size = New System.Drawing.Size(120, 118)
    Me.GrpPrefSort.TabIndex = 10
    Me.GrpPrefSort.Text = "Tri colonnes :"
    Me.GrpPrefSort.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Me.OptPrefSort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance61.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefSort.Appearance = Appearance61
    Me.OptPrefSort.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefSort.BackColorInternal = System.Drawing.Color.Transparent
    Me.OptPrefSort.CheckedIndex = 1
    Appearance62.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefSort.ItemAppearance = Appearance62
    Me.OptPrefSort.ItemOrigin = New System.Drawing.Point(3, 3)
    ValueListItem13.DataValue = 0
    ValueListItem13.DisplayText = "Aucun"
    ValueListItem14.DataValue = 1
    ValueListItem14.DisplayText = "Standard"
    ValueListItem15.DataValue = 2
    ValueListItem15.DisplayText = "Dési,Dim,Long"
    ValueListItem16.DataValue = 3
    ValueListItem16.DisplayText = "Tarif,Tronc"
    ValueListItem17.DataValue = 4
    ValueListItem17.DisplayText = "Tarif,Dim"
    Me.OptPrefSort.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17})
    Me.OptPrefSort.ItemSpacingHorizontal = 3
    Me.OptPrefSort.ItemSpacingVertical = 3
    Me.OptPrefSort.Location = New System.Drawing.Point(5, 21)
    Me.OptPrefSort.Name = "OptPrefSort"
    Me.OptPrefSort.Size = New System.Drawing.Size(110, 92)
    Me.OptPrefSort.TabIndex = 1
    Me.OptPrefSort.Text = "Standard"
    Me.BtnActualisePrefabrication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance63.Image = CType(resources.GetObject("Appearance39.Image"), Object)
    Appearance63.ImageHAlign = Infragistics.Win.HAlign.Center
    Me.BtnActualisePrefabrication.Appearance = Appearance63
    Me.BtnActualisePrefabrication.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
    Me.BtnActualisePrefabrication.Location = New System.Drawing.Point(846, 5)
    Me.BtnActualisePrefabrication.Name = "BtnActualisePrefabrication"
    Me.BtnActualisePrefabrication.Size = New System.Drawing.Size(120, 34)
    Me.BtnActualisePrefabrication.TabIndex = 9
    Me.BtnActualisePrefabrication.Text = "&Actualise"
    UltraToolTipInfo6.ToolTipText = "Actualise et tri la liste...."
    Me.UltraToolTipManager.SetUltraToolTip(Me.BtnActualisePrefabrication, UltraToolTipInfo6)
    Me.GrpOptPrefTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpOptPrefTotal.ContentAreaAppearance = Appearance64
    Me.GrpOptPrefTotal.Controls.Add(Me.OptPrefTotal)
    Me.GrpOptPrefTotal.Location = New System.Drawing.Point(846, 83)
    Me.GrpOptPrefTotal.Name = "GrpOptPrefTotal"
    Me.GrpOptPrefTotal.Size = New System.Drawing.Size(120, 89)
    Me.GrpOptPrefTotal.TabIndex = 8
    Me.GrpOptPrefTotal.Text = "Total sur Montant :"
    Me.GrpOptPrefTotal.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance65.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefTotal.Appearance = Appearance65
    Me.OptPrefTotal.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefTotal.BackColorInternal = System.Drawing.Color.Transparent
    Appearance66.BackColor = System.Drawing.Color.Transparent
    Me.OptPrefTotal.ItemAppearance = Appearance66
    Me.OptPrefTotal.ItemOrigin = New System.Drawing.Point(3, 3)
    ValueListItem18.DataValue = 0
    ValueListItem18.DisplayText = "PrixNet"
    ValueListItem19.DataValue = 1
    ValueListItem19.DisplayText = "PrixBrut"
    ValueListItem20.DataValue = 2
    ValueListItem20.DisplayText = "PrixPrefab"
    Me.OptPrefTotal.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem18, ValueListItem19, ValueListItem20})
    Me.OptPrefTotal.ItemSpacingHorizontal = 3
    Me.OptPrefTotal.ItemSpacingVertical = 3
    Me.OptPrefTotal.Location = New System.Drawing.Point(5, 21)
    Me.OptPrefTotal.Name = "OptPrefTotal"
    Me.OptPrefTotal.Size = New System.Drawing.Size(110, 62)
    Me.OptPrefTotal.TabIndex = 0
    Me.GrpPrefCols.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance67.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.GrpPrefCols.ContentAreaAppearance = Appearance67
    Me.GrpPrefCols.Controls.Add(Me.OptPColMerge)
    Me.GrpPrefCols.Controls.Add(Me.OptPColPrixPrefab)
    Me.GrpPrefCols.Controls.Add(Me.OptPColPrixBrut)
    Me.GrpPrefCols.Controls.Add(Me.OptPColPrixNet)
    Me.GrpPrefCols.Controls.Add(Me.OptPcolCAN)
    Me.GrpPrefCols.Location = New System.Drawing.Point(846, 178)
    Me.GrpPrefCols.Name = "GrpPrefCols"
    Me.GrpPrefCols.Size = New System.Drawing.Size(120, 134)
    Me.GrpPrefCols.TabIndex = 7
    Me.GrpPrefCols.Text = "Afficher colonnes :"
    Me.GrpPrefCols.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
    Appearance68.BackColor = System.Drawing.Color.Transparent
    Appearance68.ForeColor = System.Drawing.Color.Red
    Me.OptPColMerge.Appearance = Appearance68
    Me.OptPColMerge.BackColor = System.Drawing.Color.Transparent
    Me.OptPColMerge.BackColorInternal = System.Drawing.Color.Transparent
    Appearance69.BackColor = System.Drawing.Color.Transparent
    Me.OptPColMerge.CheckedAppearance = Appearance69
    Me.OptPColMerge.Location = New System.Drawing.Point(5, 108)
    Me.OptPColMerge.Name = "OptPColMerge"
    Me.OptPColMerge.Size = New System.Drawing.Size(110, 20)
    Me.StatusBar.SetStatusBarText(Me.OptPColMerge, "Fusionner les colonnes identiques")
    Me.OptPColMerge.TabIndex = 5
    Me.OptPColMerge.Text = "Fusionner"
    Appearance70.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixPrefab.Appearance = Appearance70
    Me.OptPColPrixPrefab.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixPrefab.BackColorInternal = System.Drawing.Color.Transparent
    Appearance71.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixPrefab.CheckedAppearance = Appearance71
    Me.OptPColPrixPrefab.Location = New System.Drawing.Point(5, 86)
    Me.OptPColPrixPrefab.Name = "OptPColPrixPrefab"
    Me.OptPColPrixPrefab.Size = New System.Drawing.Size(110, 20)
    Me.OptPColPrixPrefab.TabIndex = 3
    Me.OptPColPrixPrefab.Text = "PrixPrefab"
    Appearance72.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixBrut.Appearance = Appearance72
    Me.OptPColPrixBrut.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixBrut.BackColorInternal = System.Drawing.Color.Transparent
    Appearance73.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixBrut.CheckedAppearance = Appearance73
    Me.OptPColPrixBrut.Location = New System.Drawing.Point(5, 64)
    Me.OptPColPrixBrut.Name = "OptPColPrixBrut"
    Me.OptPColPrixBrut.Size = New System.Drawing.Size(110, 20)
    Me.OptPColPrixBrut.TabIndex = 2
    Me.OptPColPrixBrut.Text = "PrixBrut"
    Appearance74.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixNet.Appearance = Appearance74
    Me.OptPColPrixNet.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixNet.BackColorInternal = System.Drawing.Color.Transparent
    Appearance75.BackColor = System.Drawing.Color.Transparent
    Me.OptPColPrixNet.CheckedAppearance = Appearance75
    Me.OptPColPrixNet.Location = New System.Drawing.Point(5, 42)
    Me.OptPColPrixNet.Name = "OptPColPrixNet"
    Me.OptPColPrixNet.Size = New System.Drawing.Size(110, 20)
    Me.OptPColPrixNet.TabIndex = 1
    Me.OptPColPrixNet.Text = "PrixNet"
    Appearance76.BackColor = System.Drawing.Color.Transparent
    Me.OptPcolCAN.Appearance = Appearance76
    Me.OptPcolCAN.BackColor = System.Drawing.Color.Transparent
    Me.OptPcolCAN.BackColorInternal = System.Drawing.Color.Transparent
    Appearance77.BackColor = System.Drawing.Color.Transparent
    Me.OptPcolCAN.CheckedAppearance = Appearance77
    Me.OptPcolCAN.Location = New System.Drawing.Point(5, 22)
    Me.OptPcolCAN.Name = "OptPcolCAN"
    Me.OptPcolCAN.Size = New System.Drawing.Size(110, 20)
    Me.OptPcolCAN.TabIndex = 0
    Me.OptPcolCAN.Text = "CAN"
    Me.BtnImpPrefabrication.AcceptsFocus = False
    Me.BtnImpPrefabrication.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance78.Image = Global.LanvoVia.My.Resources.Resources.Print
    Appearance78.ImageHAlign = Infragistics.Win.HAlign.Center
    Me.BtnImpPrefabrication.Appearance = Appearance78
    Me.BtnImpPrefabrication.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
    Me.BtnImpPrefabrication.Location = New System.Drawing.Point(846, 45)
    Me.BtnImpPrefabrication.Name = "BtnImpPrefabrication"
    Me.BtnImpPrefabrication.Size = New System.Drawing.Size(120, 32)
    Me.BtnImpPrefabrication.TabIndex = 1
    Me.BtnImpPrefabrication.Text = "&Imprimer"
    UltraToolTipInfo7.ToolTipText = "Imprime une liste..."
    Me.UltraToolTipManager.SetUltraToolTip(Me.BtnImpPrefabrication, UltraToolTipInfo7)
    Me.GridPrefabrication.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GridPrefabrication.CalcManager = Me.UltraCalcManager
    Me.GridPrefabrication.ContextMenuStrip = Me.MnuStripCommun
    Me.GridPrefabrication.DataSource = Me.BdsPrefabrication
    Appearance79.BackColor = System.Drawing.Color.Transparent
    Me.GridPrefabrication.DisplayLayout.Appearance = Appearance79
    Me.GridPrefabrication.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    UltraGridColumn173.Header.VisiblePosition = 0
    UltraGridColumn174.Header.VisiblePosition = 1
    UltraGridColumn175.Header.VisiblePosition = 2
    UltraGridColumn176.Header.VisiblePosition = 3
    UltraGridColumn177.Header.VisiblePosition = 4
    UltraGridColumn178.Header.VisiblePosition = 5
    UltraGridColumn179.Header.VisiblePosition = 6
    UltraGridColumn180.Header.VisiblePosition = 7
    UltraGridColumn181.Header.VisiblePosition = 8
    UltraGridColumn182.Header.VisiblePosition = 9
    UltraGridColumn183.Header.VisiblePosition = 10
    UltraGridColumn184.Header.VisiblePosition = 11
    UltraGridColumn185.Header.VisiblePosition = 12
    UltraGridColumn186.Header.VisiblePosition = 13
    UltraGridColumn187.Header.VisiblePosition = 14
    UltraGridColumn188.Header.VisiblePosition = 15
    UltraGridColumn189.Header.VisiblePosition = 16
    UltraGridColumn190.Header.VisiblePosition = 17
    UltraGridColumn191.Header.VisiblePosition = 18
    UltraGridColumn192.Header.VisiblePosition = 19
    UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn173, UltraGridColumn174, UltraGridColumn175, UltraGridColumn176, UltraGridColumn177, UltraGridColumn178, UltraGridColumn179, UltraGridColumn180, UltraGridColumn181, UltraGridColumn182, UltraGridColumn183, UltraGridColumn184, UltraGridColumn185, UltraGridColumn186, UltraGridColumn187, UltraGridColumn188, UltraGridColumn189, UltraGridColumn190, UltraGridColumn191, UltraGridColumn192})
    Me.GridPrefabrication.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
    Me.GridPrefabrication.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
    Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
    Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Me.GridPrefabrication.DisplayLayout.CaptionAppearance = Appearance80
    Me.GridPrefabrication.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
    Me.GridPrefabrication.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
    Me.GridPrefabrication.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
    Appearance81.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
    Me.GridPrefabrication.DisplayLayout.Override.EditCellAppearance = Appearance81
    Me.GridPrefabrication.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
    Me.GridPrefabrication.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
    Me.GridPrefabrication.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
    Appearance82.BackColor = System.Drawing.Color.White
    Appearance82.BorderColor = System.Drawing.Color.DarkGray
    Me.GridPrefabrication.DisplayLayout.Override.SummaryFooterAppearance = Appearance82
    Me.GridPrefabrication.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
    Appearance83.BorderColor = System.Drawing.Color.Red
    Me.GridPrefabrication.DisplayLayout.Override.SummaryValueAppearance = Appearance83
    Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GridPrefabrication.DisplayLayout.Override.TemplateAddRowAppearance = Appearance84
    Me.GridPrefabrication.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
    Me.GridPrefabrication.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
    Me.GridPrefabrication.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
    Me.GridPrefabrication.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GridPrefabrication.Location = New System.Drawing.Point(3, 5)
    Me.GridPrefabrication.Name = "GridPrefabrication"
    Me.GridPrefabrication.Size = New System.Drawing.Size(837, 492)
    Me.GridPrefabrication.TabIndex = 0
    Me.GridPrefabrication.Text = "Liste de Préfabrication"
    Me.GridPrefabrication.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
    Me.BdsPrefabrication.DataMember = "sMat_EnteteToPrefabrication"
    Me.BdsPrefabrication.DataSource = Me.BdsEntete
    Me.UltraTabPageControl5.Controls.Add(Me.OptDebitageRegroup)
    Me.UltraTabPageControl5.Controls.Add(Me.GridDebitageRegroup)
    Me.UltraTabPageControl5.Controls.Add(Me.GrpDebitageSort)
    Me.UltraTabPageControl5.Controls.Add(Me.GrpOptDebitageTotal)
    Me.UltraTabPageControl5.Controls.Add(Me.GrpDebitageCols)
    Me.UltraTabPageControl5.Controls.Add(Me.BtnImpDebitage)
    Me.UltraTabPageControl5.Controls.Add(Me.BtnActualiseDébitage)
    Me.UltraTabPageControl5.Controls.Add(Me.GridDebitage)
    Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
    Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
    Me.UltraTabPageControl5.Size = New System.Drawing.Size(971, 500)

  End Sub

End Class
