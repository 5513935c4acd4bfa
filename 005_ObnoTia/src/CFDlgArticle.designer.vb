<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFDlgArticle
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
        Me.components = New System.ComponentModel.Container
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Article Texte", -1)
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifSSIV")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDVSSIV")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifCAN")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoFabriquant")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Libellé")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice1")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice2")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice3")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ArticlePourcent")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Symbole")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vue")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUSGBS")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoST")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitéId")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatérielID")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatériel")
        Dim UltraGridColumn287 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteToPrix")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", 0)
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTabelle")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension1")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RabaisNet")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurAchat")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsPréparation")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsFabrication")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsMontage")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixRégie")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixHeure")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixMetré")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixFixe")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurMatériel")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.Ds_Catalogue = New TelreNex.DsCatalogue
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.GridArticles = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.BdsArticlesTexte = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridArticles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsArticlesTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(578, 430)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(110, 30)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Ok"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 430)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(110, 30)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'GridArticles
        '
        Me.GridArticles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridArticles.DataSource = Me.BdsArticlesTexte
        Me.GridArticles.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn62.Header.VisiblePosition = 0
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 1
        UltraGridColumn64.Header.VisiblePosition = 2
        UltraGridColumn64.Hidden = True
        UltraGridColumn65.Header.VisiblePosition = 3
        UltraGridColumn65.Hidden = True
        UltraGridColumn66.Header.VisiblePosition = 4
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.Header.VisiblePosition = 5
        UltraGridColumn67.Hidden = True
        UltraGridColumn68.Header.VisiblePosition = 6
        UltraGridColumn68.Hidden = True
        UltraGridColumn69.Header.VisiblePosition = 7
        UltraGridColumn69.Hidden = True
        UltraGridColumn70.Header.VisiblePosition = 10
        UltraGridColumn71.Header.VisiblePosition = 11
        UltraGridColumn71.Hidden = True
        UltraGridColumn72.Header.VisiblePosition = 12
        UltraGridColumn72.Hidden = True
        UltraGridColumn73.Header.VisiblePosition = 16
        UltraGridColumn73.Hidden = True
        UltraGridColumn74.Header.VisiblePosition = 17
        UltraGridColumn74.Hidden = True
        UltraGridColumn75.Header.VisiblePosition = 18
        UltraGridColumn75.Hidden = True
        UltraGridColumn76.Header.VisiblePosition = 19
        UltraGridColumn76.Hidden = True
        UltraGridColumn77.Header.VisiblePosition = 20
        UltraGridColumn77.Hidden = True
        UltraGridColumn78.Header.VisiblePosition = 21
        UltraGridColumn78.Hidden = True
        UltraGridColumn79.Header.VisiblePosition = 8
        UltraGridColumn79.Hidden = True
        UltraGridColumn80.Header.VisiblePosition = 9
        UltraGridColumn80.Hidden = True
        UltraGridColumn81.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn81.Header.VisiblePosition = 13
        UltraGridColumn81.Hidden = True
        UltraGridColumn82.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn82.Header.VisiblePosition = 14
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 15
        UltraGridColumn83.Hidden = True
        UltraGridColumn287.Header.VisiblePosition = 22
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn287})
        UltraGridColumn84.Header.VisiblePosition = 0
        UltraGridColumn85.Header.VisiblePosition = 1
        UltraGridColumn86.Header.VisiblePosition = 2
        UltraGridColumn87.Header.VisiblePosition = 3
        UltraGridColumn88.Header.VisiblePosition = 4
        UltraGridColumn89.Header.VisiblePosition = 5
        UltraGridColumn90.Header.VisiblePosition = 6
        UltraGridColumn91.Header.VisiblePosition = 7
        UltraGridColumn92.Header.VisiblePosition = 8
        UltraGridColumn93.Header.VisiblePosition = 9
        UltraGridColumn94.Header.VisiblePosition = 10
        UltraGridColumn95.Header.VisiblePosition = 12
        UltraGridColumn96.Header.VisiblePosition = 13
        UltraGridColumn97.Header.VisiblePosition = 14
        UltraGridColumn98.Header.VisiblePosition = 15
        UltraGridColumn99.Header.VisiblePosition = 16
        UltraGridColumn100.Header.VisiblePosition = 17
        UltraGridColumn101.Header.VisiblePosition = 18
        UltraGridColumn102.Header.VisiblePosition = 19
        UltraGridColumn103.Header.VisiblePosition = 20
        UltraGridColumn104.Header.VisiblePosition = 21
        UltraGridColumn105.Header.VisiblePosition = 22
        UltraGridColumn106.Header.VisiblePosition = 11
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106})
        Me.GridArticles.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridArticles.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridArticles.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance24.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridArticles.DisplayLayout.CaptionAppearance = Appearance24
        Me.GridArticles.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
        Appearance12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.GridArticles.DisplayLayout.GroupByBox.Appearance = Appearance12
        Appearance13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridArticles.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance13
        Me.GridArticles.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance14.BackColor2 = System.Drawing.SystemColors.Control
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridArticles.DisplayLayout.GroupByBox.PromptAppearance = Appearance14
        Me.GridArticles.DisplayLayout.MaxColScrollRegions = 1
        Me.GridArticles.DisplayLayout.MaxRowScrollRegions = 1
        Appearance15.BackColor = System.Drawing.SystemColors.Window
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridArticles.DisplayLayout.Override.ActiveCellAppearance = Appearance15
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance16.ForeColor = System.Drawing.Color.Red
        Me.GridArticles.DisplayLayout.Override.ActiveRowAppearance = Appearance16
        Me.GridArticles.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.GridArticles.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinGroup
        Me.GridArticles.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Synchronized
        Me.GridArticles.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.WithinGroup
        Me.GridArticles.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.GridArticles.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridArticles.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance17.BackColor = System.Drawing.SystemColors.Window
        Me.GridArticles.DisplayLayout.Override.CardAreaAppearance = Appearance17
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Appearance18.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridArticles.DisplayLayout.Override.CellAppearance = Appearance18
        Me.GridArticles.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.GridArticles.DisplayLayout.Override.CellPadding = 0
        Me.GridArticles.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance19.BorderColor = System.Drawing.SystemColors.Window
        Me.GridArticles.DisplayLayout.Override.GroupByRowAppearance = Appearance19
        Appearance20.TextHAlignAsString = "Left"
        Me.GridArticles.DisplayLayout.Override.HeaderAppearance = Appearance20
        Me.GridArticles.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridArticles.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticles.DisplayLayout.Override.RowAlternateAppearance = Appearance21
        Appearance22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridArticles.DisplayLayout.Override.RowAppearance = Appearance22
        Me.GridArticles.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.GridArticles.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance23.ForeColor = System.Drawing.Color.White
        Me.GridArticles.DisplayLayout.Override.SelectedRowAppearance = Appearance23
        Me.GridArticles.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridArticles.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridArticles.DisplayLayout.Override.TemplateAddRowAppearance = Appearance2
        Me.GridArticles.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridArticles.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridArticles.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridArticles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridArticles.Location = New System.Drawing.Point(5, 5)
        Me.GridArticles.Name = "GridArticles"
        Me.GridArticles.Size = New System.Drawing.Size(683, 419)
        Me.GridArticles.TabIndex = 22
        Me.GridArticles.Text = "Liste des Articles"
        '
        'BdsArticlesTexte
        '
        Me.BdsArticlesTexte.DataMember = "Article Texte"
        Me.BdsArticlesTexte.DataSource = Me.Ds_Catalogue
        '
        'CFDlgArticle
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(692, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.GridArticles)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "CFDlgArticle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Liste des Articles"
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsArticlesTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdsArticlesTexte.Sort = "NoArticle"
        CType(Me.GridArticles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Ds_Catalogue As TelreNex.DsCatalogue
    Friend WithEvents GridArticles As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BdsArticlesTexte As System.Windows.Forms.BindingSource
End Class
