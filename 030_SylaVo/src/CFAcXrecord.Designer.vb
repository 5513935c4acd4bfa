<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcXrecord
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
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DictName", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Descending, False)
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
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
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn1 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("DictName")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcXrecord))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn4 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Index")
        Dim UltraDataColumn5 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Value")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Value")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraDataColumn2 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Label")
        Dim UltraDataColumn3 As Infragistics.Win.UltraWinDataSource.UltraDataColumn = New Infragistics.Win.UltraWinDataSource.UltraDataColumn("Data")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.LstDictionary = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsDictionary = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnSelEntity = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.DsXrecord = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.LstXrecord = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsProperties = New Infragistics.Win.UltraWinDataSource.UltraDataSource(Me.components)
        Me.GrpListXrecords = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptAllProperties = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptProperties = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.LstDictionary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsDictionary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsXrecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstXrecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpListXrecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpListXrecords.SuspendLayout()
        CType(Me.OptAllProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstDictionary
        '
        Me.LstDictionary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstDictionary.DataMember = "Band 0"
        Me.LstDictionary.DataSource = Me.DsDictionary
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.LstDictionary.DisplayLayout.Appearance = Appearance1
        Me.LstDictionary.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 437
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        Me.LstDictionary.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.LstDictionary.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LstDictionary.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.LstDictionary.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstDictionary.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.LstDictionary.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstDictionary.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LstDictionary.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LstDictionary.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.LstDictionary.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.LstDictionary.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstDictionary.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstDictionary.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LstDictionary.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.LstDictionary.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.LstDictionary.DisplayLayout.Override.CellAppearance = Appearance8
        Me.LstDictionary.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.LstDictionary.DisplayLayout.Override.CellPadding = 0
        Me.LstDictionary.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.LstDictionary.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.LstDictionary.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.LstDictionary.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.LstDictionary.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance11.BackColor = System.Drawing.SystemColors.Window
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Me.LstDictionary.DisplayLayout.Override.RowAppearance = Appearance11
        Me.LstDictionary.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstDictionary.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstDictionary.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstDictionary.DisplayLayout.Override.TemplateAddRowAppearance = Appearance27
        Me.LstDictionary.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.LstDictionary.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.LstDictionary.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.LstDictionary.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.LstDictionary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstDictionary.Location = New System.Drawing.Point(12, 43)
        Me.LstDictionary.Name = "LstDictionary"
        Me.LstDictionary.Size = New System.Drawing.Size(368, 166)
        Me.LstDictionary.TabIndex = 1
        Me.LstDictionary.Text = "Liste des Dictionnaires"
        '
        'DsDictionary
        '
        Me.DsDictionary.Band.Columns.AddRange(New Object() {UltraDataColumn1})
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(8, 481)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 7
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(284, 481)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "O&k"
        '
        'BtnSelEntity
        '
        Me.BtnSelEntity.AcceptsFocus = False
        Me.BtnSelEntity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Me.BtnSelEntity.Appearance = Appearance13
        Me.BtnSelEntity.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.BtnSelEntity.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelEntity.Location = New System.Drawing.Point(355, 12)
        Me.BtnSelEntity.Name = "BtnSelEntity"
        Me.BtnSelEntity.ShowFocusRect = False
        Me.BtnSelEntity.Size = New System.Drawing.Size(25, 25)
        Me.BtnSelEntity.TabIndex = 8
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.TextHAlignAsString = "Right"
        Appearance14.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(337, 25)
        Me.UltraLabel1.TabIndex = 9
        Me.UltraLabel1.Text = "Sélectionnez un objet : "
        '
        'DsXrecord
        '
        UltraDataColumn4.DataType = GetType(Integer)
        Me.DsXrecord.Band.Columns.AddRange(New Object() {UltraDataColumn4, UltraDataColumn5})
        '
        'LstXrecord
        '
        Me.LstXrecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstXrecord.DataMember = "Band 0"
        Me.LstXrecord.DataSource = Me.DsXrecord
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.LstXrecord.DisplayLayout.Appearance = Appearance12
        Me.LstXrecord.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn2.Header.VisiblePosition = 0
        UltraGridColumn3.Header.VisiblePosition = 1
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn2, UltraGridColumn3})
        Me.LstXrecord.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.LstXrecord.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.LstXrecord.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstXrecord.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.LstXrecord.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.LstXrecord.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LstXrecord.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.LstXrecord.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.LstXrecord.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.LstXrecord.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstXrecord.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.LstXrecord.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.LstXrecord.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.Override.CardAreaAppearance = Appearance20
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Appearance21.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.LstXrecord.DisplayLayout.Override.CellAppearance = Appearance21
        Me.LstXrecord.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.LstXrecord.DisplayLayout.Override.CellPadding = 0
        Me.LstXrecord.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.BorderColor = System.Drawing.SystemColors.Window
        Me.LstXrecord.DisplayLayout.Override.GroupByRowAppearance = Appearance22
        Appearance23.TextHAlignAsString = "Left"
        Me.LstXrecord.DisplayLayout.Override.HeaderAppearance = Appearance23
        Me.LstXrecord.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.LstXrecord.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Me.LstXrecord.DisplayLayout.Override.RowAppearance = Appearance24
        Me.LstXrecord.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstXrecord.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.LstXrecord.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LstXrecord.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.LstXrecord.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.LstXrecord.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.LstXrecord.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.LstXrecord.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.LstXrecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstXrecord.Location = New System.Drawing.Point(12, 285)
        Me.LstXrecord.Name = "LstXrecord"
        Me.LstXrecord.Size = New System.Drawing.Size(368, 190)
        Me.LstXrecord.TabIndex = 10
        Me.LstXrecord.Text = "Liste des Dictionnaires"
        '
        'DsProperties
        '
        Me.DsProperties.Band.Columns.AddRange(New Object() {UltraDataColumn2, UltraDataColumn3})
        '
        'GrpListXrecords
        '
        Me.GrpListXrecords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.BackColor = System.Drawing.Color.Transparent
        Me.GrpListXrecords.ContentAreaAppearance = Appearance26
        Me.GrpListXrecords.Controls.Add(Me.OptAllProperties)
        Me.GrpListXrecords.Controls.Add(Me.OptProperties)
        Me.GrpListXrecords.Location = New System.Drawing.Point(12, 215)
        Me.GrpListXrecords.Name = "GrpListXrecords"
        Me.GrpListXrecords.Size = New System.Drawing.Size(368, 68)
        Me.GrpListXrecords.TabIndex = 11
        Me.GrpListXrecords.Text = "Options Liste"
        Me.GrpListXrecords.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.WindowsVista
        '
        'OptAllProperties
        '
        Me.OptAllProperties.Location = New System.Drawing.Point(5, 40)
        Me.OptAllProperties.Name = "OptAllProperties"
        Me.OptAllProperties.Size = New System.Drawing.Size(358, 24)
        Me.OptAllProperties.TabIndex = 1
        Me.OptAllProperties.Text = "Tous"
        '
        'OptProperties
        '
        Me.OptProperties.Location = New System.Drawing.Point(5, 21)
        Me.OptProperties.Name = "OptProperties"
        Me.OptProperties.Size = New System.Drawing.Size(358, 24)
        Me.OptProperties.TabIndex = 0
        Me.OptProperties.Text = "SELREVEL Properties"
        '
        'CFAcXrecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(392, 525)
        Me.Controls.Add(Me.GrpListXrecords)
        Me.Controls.Add(Me.LstXrecord)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.BtnSelEntity)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LstDictionary)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "CFAcXrecord"
        Me.Text = "BriviToXrecord"
        CType(Me.LstDictionary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsDictionary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsXrecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstXrecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpListXrecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpListXrecords.ResumeLayout(False)
        CType(Me.OptAllProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstDictionary As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsDictionary As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnSelEntity As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DsXrecord As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents LstXrecord As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsProperties As Infragistics.Win.UltraWinDataSource.UltraDataSource
    Friend WithEvents GrpListXrecords As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptAllProperties As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptProperties As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
