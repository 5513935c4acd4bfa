Namespace BrateVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFObjOptions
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFObjOptions))
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton
        Me.TextBoxPlus2 = New GaldaNex.TextBoxPlus
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxPlus3 = New GaldaNex.TextBoxPlus
        Me.Label3 = New System.Windows.Forms.Label
        Me.UltraComboEditor1 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label4 = New System.Windows.Forms.Label
        Me.UltraComboEditor2 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.UltraComboEditor3 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label6 = New System.Windows.Forms.Label
        Me.UltraComboEditor4 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label7 = New System.Windows.Forms.Label
        Me.UltraComboEditor5 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label8 = New System.Windows.Forms.Label
        Me.UltraComboEditor6 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxPlus4 = New GaldaNex.TextBoxPlus
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxPlus5 = New GaldaNex.TextBoxPlus
        Me.Label11 = New System.Windows.Forms.Label
        Me.UltraComboEditor7 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label12 = New System.Windows.Forms.Label
        Me.UltraComboEditor8 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label13 = New System.Windows.Forms.Label
        Me.UltraComboEditor9 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label14 = New System.Windows.Forms.Label
        Me.UltraComboEditor10 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label15 = New System.Windows.Forms.Label
        Me.UltraComboEditor11 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label16 = New System.Windows.Forms.Label
        Me.UltraComboEditor12 = New Infragistics.Win.UltraWinEditors.UltraComboEditor
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupOptions = New Infragistics.Win.Misc.UltraGroupBox
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'BtnAnnuler
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 283)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        'BtnOk
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(221, 283)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        'BtnAppliquer
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(119, 283)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        'TextBoxPlus2
        Me.TextBoxPlus2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus2.CustomNumFormat = ""
        Me.TextBoxPlus2.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus2.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.FileFolder = Nothing
        Me.TextBoxPlus2.Format = GaldaNex.TextBoxPlus.FormatType.Num
        Me.TextBoxPlus2.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doub
        Me.TextBoxPlus2.FullfilePath = Nothing
        Me.TextBoxPlus2.FullFolderPath = Nothing
        Me.TextBoxPlus2.Location = New System.Drawing.Point(165, 176)
        Me.TextBoxPlus2.Name = "TextBoxPlus2"
        Me.TextBoxPlus2.PrefixFolder = Nothing
        Me.TextBoxPlus2.PrefixFolderName = Nothing
        Me.TextBoxPlus2.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus2.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus2.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus2.TabIndex = 18
        Me.TextBoxPlus2.Text = "75"
        Me.TextBoxPlus2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus2.TextHold = "75"
        Me.TextBoxPlus2.Value = 75
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(6, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Hauteur du Texte"
        'TextBoxPlus3
        Me.TextBoxPlus3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus3.CustomNumFormat = ""
        Me.TextBoxPlus3.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus3.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.FileFolder = Nothing
        Me.TextBoxPlus3.Format = GaldaNex.TextBoxPlus.FormatType.Num
        Me.TextBoxPlus3.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doub
        Me.TextBoxPlus3.FullfilePath = Nothing
        Me.TextBoxPlus3.FullFolderPath = Nothing
        Me.TextBoxPlus3.Location = New System.Drawing.Point(165, 150)
        Me.TextBoxPlus3.Name = "TextBoxPlus3"
        Me.TextBoxPlus3.PrefixFolder = Nothing
        Me.TextBoxPlus3.PrefixFolderName = Nothing
        Me.TextBoxPlus3.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus3.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus3.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus3.TabIndex = 16
        Me.TextBoxPlus3.Text = "75"
        Me.TextBoxPlus3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus3.TextHold = "75"
        Me.TextBoxPlus3.Value = 75
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Hauteur du Texte"
        'UltraComboEditor1
        Appearance1.TextHAlignAsString = "Right"
        Me.UltraComboEditor1.Appearance = Appearance1
        Me.UltraComboEditor1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor1.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor1.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor1.HideSelection = False
        ValueListItem1.DataValue = False
        ValueListItem1.DisplayText = "Non"
        ValueListItem2.DataValue = True
        ValueListItem2.DisplayText = "Oui"
        Me.UltraComboEditor1.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.UltraComboEditor1.LimitToList = True
        Me.UltraComboEditor1.Location = New System.Drawing.Point(165, 126)
        Me.UltraComboEditor1.MaxDropDownItems = 2
        Me.UltraComboEditor1.Name = "UltraComboEditor1"
        Me.UltraComboEditor1.Nullable = False
        Me.UltraComboEditor1.NullText = "Oui"
        Me.UltraComboEditor1.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor1.TabIndex = 11
        Me.UltraComboEditor1.Text = "Oui"
        'Label4
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(6, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Texte encadré"
        'UltraComboEditor2
        Appearance2.TextHAlignAsString = "Right"
        Me.UltraComboEditor2.Appearance = Appearance2
        Me.UltraComboEditor2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor2.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor2.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor2.HideSelection = False
        ValueListItem3.DataValue = 0
        ValueListItem3.DisplayText = "Courant"
        ValueListItem4.DataValue = 1
        ValueListItem4.DisplayText = "de l'Objet"
        Me.UltraComboEditor2.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4})
        Me.UltraComboEditor2.LimitToList = True
        Me.UltraComboEditor2.Location = New System.Drawing.Point(165, 6)
        Me.UltraComboEditor2.MaxDropDownItems = 2
        Me.UltraComboEditor2.Name = "UltraComboEditor2"
        Me.UltraComboEditor2.Nullable = False
        Me.UltraComboEditor2.NullText = "Courant"
        Me.UltraComboEditor2.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor2.TabIndex = 1
        Me.UltraComboEditor2.Text = "Courant"
        'Label5
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(6, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Calque"
        'UltraComboEditor3
        Appearance3.TextHAlignAsString = "Right"
        Me.UltraComboEditor3.Appearance = Appearance3
        Me.UltraComboEditor3.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor3.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor3.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor3.HideSelection = False
        ValueListItem5.DataValue = False
        ValueListItem5.DisplayText = "Non"
        ValueListItem6.DataValue = True
        ValueListItem6.DisplayText = "Oui"
        Me.UltraComboEditor3.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem5, ValueListItem6})
        Me.UltraComboEditor3.LimitToList = True
        Me.UltraComboEditor3.Location = New System.Drawing.Point(165, 102)
        Me.UltraComboEditor3.MaxDropDownItems = 2
        Me.UltraComboEditor3.Name = "UltraComboEditor3"
        Me.UltraComboEditor3.Nullable = False
        Me.UltraComboEditor3.NullText = "Oui"
        Me.UltraComboEditor3.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor3.TabIndex = 9
        Me.UltraComboEditor3.Text = "Oui"
        'Label6
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Caché l'arrière plan"
        'UltraComboEditor4
        Appearance4.TextHAlignAsString = "Right"
        Me.UltraComboEditor4.Appearance = Appearance4
        Me.UltraComboEditor4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor4.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor4.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor4.HideSelection = False
        ValueListItem7.DataValue = 0
        ValueListItem7.DisplayText = "Ligne"
        ValueListItem8.DataValue = 1
        ValueListItem8.DisplayText = "Spline"
        Me.UltraComboEditor4.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem7, ValueListItem8})
        Me.UltraComboEditor4.LimitToList = True
        Me.UltraComboEditor4.Location = New System.Drawing.Point(165, 78)
        Me.UltraComboEditor4.MaxDropDownItems = 2
        Me.UltraComboEditor4.Name = "UltraComboEditor4"
        Me.UltraComboEditor4.Nullable = False
        Me.UltraComboEditor4.NullText = "Ligne"
        Me.UltraComboEditor4.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor4.TabIndex = 7
        Me.UltraComboEditor4.Text = "Ligne"
        'Label7
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Type de ligne"
        'UltraComboEditor5
        Appearance5.TextHAlignAsString = "Right"
        Me.UltraComboEditor5.Appearance = Appearance5
        Me.UltraComboEditor5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor5.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor5.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor5.HideSelection = False
        ValueListItem9.DataValue = 0
        ValueListItem9.DisplayText = "DuCalque"
        ValueListItem10.DataValue = 1
        ValueListItem10.DisplayText = "de l'Objet"
        Me.UltraComboEditor5.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem9, ValueListItem10})
        Me.UltraComboEditor5.LimitToList = True
        Me.UltraComboEditor5.Location = New System.Drawing.Point(165, 54)
        Me.UltraComboEditor5.MaxDropDownItems = 3
        Me.UltraComboEditor5.Name = "UltraComboEditor5"
        Me.UltraComboEditor5.Nullable = False
        Me.UltraComboEditor5.NullText = "de l'Objet"
        Me.UltraComboEditor5.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor5.TabIndex = 5
        Me.UltraComboEditor5.Text = "de l'Objet"
        'Label8
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(6, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Couleur"
        'UltraComboEditor6
        Appearance6.TextHAlignAsString = "Right"
        Me.UltraComboEditor6.Appearance = Appearance6
        Me.UltraComboEditor6.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor6.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor6.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor6.HideSelection = False
        ValueListItem11.DataValue = 0
        ValueListItem11.DisplayText = "DuCalque"
        ValueListItem12.DataValue = 1
        ValueListItem12.DisplayText = "Continu"
        ValueListItem13.DataValue = 2
        ValueListItem13.DisplayText = "de l'Objet"
        Me.UltraComboEditor6.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem11, ValueListItem12, ValueListItem13})
        Me.UltraComboEditor6.LimitToList = True
        Me.UltraComboEditor6.Location = New System.Drawing.Point(165, 30)
        Me.UltraComboEditor6.MaxDropDownItems = 3
        Me.UltraComboEditor6.Name = "UltraComboEditor6"
        Me.UltraComboEditor6.Nullable = False
        Me.UltraComboEditor6.NullText = "Continu"
        Me.UltraComboEditor6.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor6.TabIndex = 3
        Me.UltraComboEditor6.Text = "Continu"
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(6, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Type de Ligne"
        'TextBoxPlus4
        Me.TextBoxPlus4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus4.CustomNumFormat = ""
        Me.TextBoxPlus4.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus4.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.FileFolder = Nothing
        Me.TextBoxPlus4.Format = GaldaNex.TextBoxPlus.FormatType.Num
        Me.TextBoxPlus4.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doub
        Me.TextBoxPlus4.FullfilePath = Nothing
        Me.TextBoxPlus4.FullFolderPath = Nothing
        Me.TextBoxPlus4.Location = New System.Drawing.Point(165, 176)
        Me.TextBoxPlus4.Name = "TextBoxPlus4"
        Me.TextBoxPlus4.PrefixFolder = Nothing
        Me.TextBoxPlus4.PrefixFolderName = Nothing
        Me.TextBoxPlus4.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus4.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus4.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus4.TabIndex = 18
        Me.TextBoxPlus4.Text = "75"
        Me.TextBoxPlus4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus4.TextHold = "75"
        Me.TextBoxPlus4.Value = 75
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(6, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Hauteur du Texte"
        'TextBoxPlus5
        Me.TextBoxPlus5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPlus5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxPlus5.CustomNumFormat = ""
        Me.TextBoxPlus5.EnabledBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.EnterBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBoxPlus5.EnterForeColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.FileFolder = Nothing
        Me.TextBoxPlus5.Format = GaldaNex.TextBoxPlus.FormatType.Num
        Me.TextBoxPlus5.FormatNumType = GaldaNex.TextBoxPlus.NumType.Doub
        Me.TextBoxPlus5.FullfilePath = Nothing
        Me.TextBoxPlus5.FullFolderPath = Nothing
        Me.TextBoxPlus5.Location = New System.Drawing.Point(165, 150)
        Me.TextBoxPlus5.Name = "TextBoxPlus5"
        Me.TextBoxPlus5.PrefixFolder = Nothing
        Me.TextBoxPlus5.PrefixFolderName = Nothing
        Me.TextBoxPlus5.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.TextBoxPlus5.Size = New System.Drawing.Size(138, 20)
        Me.TextBoxPlus5.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.TextBoxPlus5.TabIndex = 16
        Me.TextBoxPlus5.Text = "75"
        Me.TextBoxPlus5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPlus5.TextHold = "75"
        Me.TextBoxPlus5.Value = 75
        'Label11
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(6, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 15)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Hauteur du Texte"
        'UltraComboEditor7
        Appearance7.TextHAlignAsString = "Right"
        Me.UltraComboEditor7.Appearance = Appearance7
        Me.UltraComboEditor7.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor7.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor7.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor7.HideSelection = False
        ValueListItem14.DataValue = False
        ValueListItem14.DisplayText = "Non"
        ValueListItem15.DataValue = True
        ValueListItem15.DisplayText = "Oui"
        Me.UltraComboEditor7.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem14, ValueListItem15})
        Me.UltraComboEditor7.LimitToList = True
        Me.UltraComboEditor7.Location = New System.Drawing.Point(165, 126)
        Me.UltraComboEditor7.MaxDropDownItems = 2
        Me.UltraComboEditor7.Name = "UltraComboEditor7"
        Me.UltraComboEditor7.Nullable = False
        Me.UltraComboEditor7.NullText = "Oui"
        Me.UltraComboEditor7.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor7.TabIndex = 11
        Me.UltraComboEditor7.Text = "Oui"
        'Label12
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(6, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Texte encadré"
        'UltraComboEditor8
        Appearance8.TextHAlignAsString = "Right"
        Me.UltraComboEditor8.Appearance = Appearance8
        Me.UltraComboEditor8.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor8.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor8.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor8.HideSelection = False
        ValueListItem16.DataValue = 0
        ValueListItem16.DisplayText = "Courant"
        ValueListItem17.DataValue = 1
        ValueListItem17.DisplayText = "de l'Objet"
        Me.UltraComboEditor8.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem16, ValueListItem17})
        Me.UltraComboEditor8.LimitToList = True
        Me.UltraComboEditor8.Location = New System.Drawing.Point(165, 6)
        Me.UltraComboEditor8.MaxDropDownItems = 2
        Me.UltraComboEditor8.Name = "UltraComboEditor8"
        Me.UltraComboEditor8.Nullable = False
        Me.UltraComboEditor8.NullText = "Courant"
        Me.UltraComboEditor8.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor8.TabIndex = 1
        Me.UltraComboEditor8.Text = "Courant"
        'Label13
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(6, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(135, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Calque"
        'UltraComboEditor9
        Appearance9.TextHAlignAsString = "Right"
        Me.UltraComboEditor9.Appearance = Appearance9
        Me.UltraComboEditor9.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor9.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor9.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor9.HideSelection = False
        ValueListItem18.DataValue = False
        ValueListItem18.DisplayText = "Non"
        ValueListItem19.DataValue = True
        ValueListItem19.DisplayText = "Oui"
        Me.UltraComboEditor9.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem18, ValueListItem19})
        Me.UltraComboEditor9.LimitToList = True
        Me.UltraComboEditor9.Location = New System.Drawing.Point(165, 102)
        Me.UltraComboEditor9.MaxDropDownItems = 2
        Me.UltraComboEditor9.Name = "UltraComboEditor9"
        Me.UltraComboEditor9.Nullable = False
        Me.UltraComboEditor9.NullText = "Oui"
        Me.UltraComboEditor9.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor9.TabIndex = 9
        Me.UltraComboEditor9.Text = "Oui"
        'Label14
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(6, 105)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 15)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Caché l'arrière plan"
        'UltraComboEditor10
        Appearance10.TextHAlignAsString = "Right"
        Me.UltraComboEditor10.Appearance = Appearance10
        Me.UltraComboEditor10.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor10.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor10.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor10.HideSelection = False
        ValueListItem20.DataValue = 0
        ValueListItem20.DisplayText = "Ligne"
        ValueListItem21.DataValue = 1
        ValueListItem21.DisplayText = "Spline"
        Me.UltraComboEditor10.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem20, ValueListItem21})
        Me.UltraComboEditor10.LimitToList = True
        Me.UltraComboEditor10.Location = New System.Drawing.Point(165, 78)
        Me.UltraComboEditor10.MaxDropDownItems = 2
        Me.UltraComboEditor10.Name = "UltraComboEditor10"
        Me.UltraComboEditor10.Nullable = False
        Me.UltraComboEditor10.NullText = "Ligne"
        Me.UltraComboEditor10.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor10.TabIndex = 7
        Me.UltraComboEditor10.Text = "Ligne"
        'Label15
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(6, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 15)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Type de ligne"
        'UltraComboEditor11
        Appearance11.TextHAlignAsString = "Right"
        Me.UltraComboEditor11.Appearance = Appearance11
        Me.UltraComboEditor11.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor11.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor11.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor11.HideSelection = False
        ValueListItem22.DataValue = 0
        ValueListItem22.DisplayText = "DuCalque"
        ValueListItem23.DataValue = 1
        ValueListItem23.DisplayText = "de l'Objet"
        Me.UltraComboEditor11.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem22, ValueListItem23})
        Me.UltraComboEditor11.LimitToList = True
        Me.UltraComboEditor11.Location = New System.Drawing.Point(165, 54)
        Me.UltraComboEditor11.MaxDropDownItems = 3
        Me.UltraComboEditor11.Name = "UltraComboEditor11"
        Me.UltraComboEditor11.Nullable = False
        Me.UltraComboEditor11.NullText = "de l'Objet"
        Me.UltraComboEditor11.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor11.TabIndex = 5
        Me.UltraComboEditor11.Text = "de l'Objet"
        'Label16
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(6, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(135, 15)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Couleur"
        'UltraComboEditor12
        Appearance12.TextHAlignAsString = "Right"
        Me.UltraComboEditor12.Appearance = Appearance12
        Me.UltraComboEditor12.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        Me.UltraComboEditor12.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UltraComboEditor12.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.UltraComboEditor12.HideSelection = False
        ValueListItem24.DataValue = 0
        ValueListItem24.DisplayText = "DuCalque"
        ValueListItem25.DataValue = 1
        ValueListItem25.DisplayText = "Continu"
        ValueListItem26.DataValue = 2
        ValueListItem26.DisplayText = "de l'Objet"
        Me.UltraComboEditor12.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem24, ValueListItem25, ValueListItem26})
        Me.UltraComboEditor12.LimitToList = True
        Me.UltraComboEditor12.Location = New System.Drawing.Point(165, 30)
        Me.UltraComboEditor12.MaxDropDownItems = 3
        Me.UltraComboEditor12.Name = "UltraComboEditor12"
        Me.UltraComboEditor12.Nullable = False
        Me.UltraComboEditor12.NullText = "Continu"
        Me.UltraComboEditor12.Size = New System.Drawing.Size(138, 21)
        Me.UltraComboEditor12.TabIndex = 3
        Me.UltraComboEditor12.Text = "Continu"
        'Label17
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(6, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(135, 15)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Type de Ligne"
        'GroupOptions
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.GroupOptions.ContentAreaAppearance = Appearance13
        Me.GroupOptions.Location = New System.Drawing.Point(8, 8)
        Me.GroupOptions.Name = "GroupOptions"
        Me.GroupOptions.Size = New System.Drawing.Size(309, 269)
        Me.GroupOptions.TabIndex = 3
        Me.GroupOptions.Text = "Options"
        Me.GroupOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Visio
        'CFObjOptions
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(322, 321)
        Me.Controls.Add(Me.GroupOptions)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFObjOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options d'objets SELREVEL"
        CType(Me.UltraComboEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraComboEditor12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents TextBoxPlus2 As GaldaNex.TextBoxPlus
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlus3 As GaldaNex.TextBoxPlus
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor1 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor2 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor3 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor4 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor5 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor6 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlus4 As GaldaNex.TextBoxPlus
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPlus5 As GaldaNex.TextBoxPlus
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor7 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor8 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor9 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor10 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor11 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents UltraComboEditor12 As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
End Class
End Namespace
