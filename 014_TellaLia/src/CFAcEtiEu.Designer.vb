<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcEtiEu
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
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("No Troncon")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdTube")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdEtiquette", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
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
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("No Troncon")
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Longueur")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("IdTube")
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("IdEtiquette")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcEtiEu))
        Me.LstXrecord = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsEtiquette = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.LblSelect = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSelect = New Infragistics.Win.Misc.UltraButton()
        CType(Me.LstXrecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsEtiquette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstXrecord
        '
        Me.LstXrecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstXrecord.DataMember = "Band 0"
        Me.LstXrecord.DataSource = Me.DsEtiquette
        Appearance29.BackColor = System.Drawing.SystemColors.Window
        Appearance29.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.LstXrecord.DisplayLayout.Appearance = Appearance29
        Me.LstXrecord.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 75
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 75
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 75
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 75
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        Me.LstXrecord.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.LstXrecord.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LstXrecord.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance30.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.GroupByBox.Appearance = Appearance30
        Appearance31.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstXrecord.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance31
        Me.LstXrecord.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance32.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance32.BackColor2 = System.Drawing.SystemColors.Control
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance32.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstXrecord.DisplayLayout.GroupByBox.PromptAppearance = Appearance32
        Appearance33.BackColor = System.Drawing.SystemColors.Window
        Appearance33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LstXrecord.DisplayLayout.Override.ActiveCellAppearance = Appearance33
        Appearance34.BackColor = System.Drawing.SystemColors.Highlight
        Appearance34.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LstXrecord.DisplayLayout.Override.ActiveRowAppearance = Appearance34
        Me.LstXrecord.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.LstXrecord.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstXrecord.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstXrecord.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LstXrecord.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance35.BackColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.Override.CardAreaAppearance = Appearance35
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.LstXrecord.DisplayLayout.Override.CellAppearance = Appearance36
        Me.LstXrecord.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.LstXrecord.DisplayLayout.Override.CellPadding = 0
        Me.LstXrecord.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Elliptical
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.Override.GroupByRowAppearance = Appearance37
        Appearance38.TextHAlignAsString = "Left"
        Me.LstXrecord.DisplayLayout.Override.HeaderAppearance = Appearance38
        Me.LstXrecord.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.LstXrecord.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance39.BackColor = System.Drawing.SystemColors.Window
        Appearance39.BorderColor = System.Drawing.Color.Silver
        Me.LstXrecord.DisplayLayout.Override.RowAppearance = Appearance39
        Me.LstXrecord.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstXrecord.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstXrecord.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstXrecord.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Me.LstXrecord.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.LstXrecord.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.LstXrecord.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.LstXrecord.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.LstXrecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstXrecord.Location = New System.Drawing.Point(5, 43)
        Me.LstXrecord.Name = "LstXrecord"
        Me.LstXrecord.Size = New System.Drawing.Size(380, 292)
        Me.LstXrecord.TabIndex = 13
        Me.LstXrecord.Text = "Liste des Dictionnaires"
        '
        'DsEtiquette
        '
        UltraDataColumn1.DataType = GetType(Integer)
        UltraDataColumn2.DataType = GetType(Double)
        UltraDataColumn3.DataType = GetType(Long)
        UltraDataColumn4.DataType = GetType(Long)
        Me.DsEtiquette.Band.Columns.AddRange(New Object() {UltraDataColumn1, UltraDataColumn2, UltraDataColumn3, UltraDataColumn4})
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 341)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 12
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(289, 341)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 11
        Me.BtnOk.Text = "O&k"
        '
        'LblSelect
        '
        Me.LblSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance45.TextHAlignAsString = "Right"
        Appearance45.TextVAlignAsString = "Middle"
        Me.LblSelect.Appearance = Appearance45
        Me.LblSelect.Location = New System.Drawing.Point(5, 12)
        Me.LblSelect.Name = "LblSelect"
        Me.LblSelect.Size = New System.Drawing.Size(344, 25)
        Me.LblSelect.TabIndex = 15
        Me.LblSelect.Text = "Sélection --->"
        Me.LblSelect.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'BtnSelect
        '
        Me.BtnSelect.AcceptsFocus = False
        Me.BtnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance46.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        Me.BtnSelect.Appearance = Appearance46
        Me.BtnSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelect.Location = New System.Drawing.Point(360, 12)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.ShowFocusRect = False
        Me.BtnSelect.Size = New System.Drawing.Size(25, 25)
        Me.BtnSelect.TabIndex = 14
        '
        'CFAcEtiEu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(392, 376)
        Me.Controls.Add(Me.LblSelect)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.LstXrecord)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "CFAcEtiEu"
        Me.Text = "Etiquettes EU"
        CType(Me.LstXrecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsEtiquette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstXrecord As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents DsEtiquette As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents LblSelect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSelect As Infragistics.Win.Misc.UltraButton
End Class
