<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcSymbole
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcSymbole))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GrpSymbole = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptUpper = New System.Windows.Forms.CheckBox()
        Me.ChpDimension = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblDimension = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpSymbolName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblSymbolName = New Infragistics.Win.Misc.UltraLabel()
        Me.CbVue = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpName = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblName = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpFiltre = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblFiltre = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpDossier = New Infragistics.Win.Misc.UltraGroupBox()
        Me.BtnOpenDossier = New Infragistics.Win.Misc.UltraButton()
        Me.LstDossier = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptDirBiblio = New System.Windows.Forms.CheckBox()
        Me.LblDossier = New System.Windows.Forms.Label()
        Me.GrpSaveSymbol = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblSelectionCount = New Infragistics.Win.Misc.UltraLabel()
        Me.OptSave = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.LblSelection = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSelect = New Infragistics.Win.Misc.UltraButton()
        Me.OptAlls = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.GrpOptPointBase = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpZ = New GaldaNex.TextBoxPlus()
        Me.LblZ = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpY = New GaldaNex.TextBoxPlus()
        Me.LblY = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpX = New GaldaNex.TextBoxPlus()
        Me.LblX = New Infragistics.Win.Misc.UltraLabel()
        Me.OptInsBase = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnPickPointBase = New Infragistics.Win.Misc.UltraButton()
        CType(Me.GrpSymbole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSymbole.SuspendLayout()
        CType(Me.ChpDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpSymbolName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbVue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDossier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDossier.SuspendLayout()
        CType(Me.LstDossier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpSaveSymbol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSaveSymbol.SuspendLayout()
        CType(Me.OptSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptPointBase.SuspendLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrpSymbole
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpSymbole.ContentAreaAppearance = Appearance1
        Me.GrpSymbole.Controls.Add(Me.OptUpper)
        Me.GrpSymbole.Controls.Add(Me.ChpDimension)
        Me.GrpSymbole.Controls.Add(Me.LblDimension)
        Me.GrpSymbole.Controls.Add(Me.ChpSymbolName)
        Me.GrpSymbole.Controls.Add(Me.LblSymbolName)
        Me.GrpSymbole.Controls.Add(Me.CbVue)
        Me.GrpSymbole.Controls.Add(Me.UltraLabel1)
        Me.GrpSymbole.Controls.Add(Me.ChpName)
        Me.GrpSymbole.Controls.Add(Me.LblName)
        Me.GrpSymbole.Controls.Add(Me.ChpFiltre)
        Me.GrpSymbole.Controls.Add(Me.LblFiltre)
        Me.GrpSymbole.Location = New System.Drawing.Point(5, 90)
        Me.GrpSymbole.Name = "GrpSymbole"
        Me.GrpSymbole.Size = New System.Drawing.Size(492, 140)
        Me.GrpSymbole.TabIndex = 4
        Me.GrpSymbole.Text = "Composition du Nom de Symbole"
        Me.GrpSymbole.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptUpper
        '
        Me.OptUpper.BackColor = System.Drawing.Color.Transparent
        Me.OptUpper.Checked = True
        Me.OptUpper.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptUpper.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptUpper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptUpper.Location = New System.Drawing.Point(10, 28)
        Me.OptUpper.Name = "OptUpper"
        Me.OptUpper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptUpper.Size = New System.Drawing.Size(476, 20)
        Me.OptUpper.TabIndex = 0
        Me.OptUpper.TabStop = False
        Me.OptUpper.Text = "Nom en Majuscule"
        Me.OptUpper.UseVisualStyleBackColor = False
        '
        'ChpDimension
        '
        Me.ChpDimension.Location = New System.Drawing.Point(331, 81)
        Me.ChpDimension.Name = "ChpDimension"
        Me.ChpDimension.Size = New System.Drawing.Size(151, 21)
        Me.ChpDimension.TabIndex = 8
        '
        'LblDimension
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.TextVAlignAsString = "Middle"
        Me.LblDimension.Appearance = Appearance2
        Me.LblDimension.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDimension.Location = New System.Drawing.Point(259, 81)
        Me.LblDimension.Name = "LblDimension"
        Me.LblDimension.Size = New System.Drawing.Size(66, 21)
        Me.LblDimension.TabIndex = 7
        Me.LblDimension.Text = "Dimension"
        '
        'ChpSymbolName
        '
        Me.ChpSymbolName.Location = New System.Drawing.Point(112, 108)
        Me.ChpSymbolName.Name = "ChpSymbolName"
        Me.ChpSymbolName.Size = New System.Drawing.Size(370, 21)
        Me.ChpSymbolName.TabIndex = 10
        '
        'LblSymbolName
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblSymbolName.Appearance = Appearance3
        Me.LblSymbolName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSymbolName.Location = New System.Drawing.Point(10, 108)
        Me.LblSymbolName.Name = "LblSymbolName"
        Me.LblSymbolName.Size = New System.Drawing.Size(96, 21)
        Me.LblSymbolName.TabIndex = 9
        Me.LblSymbolName.Text = "Nom du Symbole"
        '
        'CbVue
        '
        ValueListItem4.DataValue = ""
        ValueListItem4.DisplayText = "Aucun"
        ValueListItem5.DataValue = "D"
        ValueListItem5.DisplayText = "Dessus"
        ValueListItem6.DataValue = "C"
        ValueListItem6.DisplayText = "Côté"
        ValueListItem7.DataValue = "A"
        ValueListItem7.DisplayText = "Avant"
        ValueListItem8.DataValue = "W"
        ValueListItem8.DisplayText = "Dynamic"
        Me.CbVue.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8})
        Me.CbVue.Location = New System.Drawing.Point(112, 81)
        Me.CbVue.Name = "CbVue"
        Me.CbVue.Size = New System.Drawing.Size(132, 21)
        Me.CbVue.TabIndex = 6
        Me.CbVue.Text = "Aucun"
        '
        'UltraLabel1
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance4
        Me.UltraLabel1.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(13, 81)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(93, 21)
        Me.UltraLabel1.TabIndex = 5
        Me.UltraLabel1.Text = "Vue"
        '
        'ChpName
        '
        Me.ChpName.Location = New System.Drawing.Point(331, 54)
        Me.ChpName.Name = "ChpName"
        Me.ChpName.Size = New System.Drawing.Size(151, 21)
        Me.ChpName.TabIndex = 4
        '
        'LblName
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblName.Appearance = Appearance5
        Me.LblName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblName.Location = New System.Drawing.Point(259, 54)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(66, 21)
        Me.LblName.TabIndex = 3
        Me.LblName.Text = "Nom"
        '
        'ChpFiltre
        '
        Me.ChpFiltre.Location = New System.Drawing.Point(112, 54)
        Me.ChpFiltre.Name = "ChpFiltre"
        Me.ChpFiltre.Size = New System.Drawing.Size(132, 21)
        Me.ChpFiltre.TabIndex = 2
        '
        'LblFiltre
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblFiltre.Appearance = Appearance6
        Me.LblFiltre.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFiltre.Location = New System.Drawing.Point(10, 54)
        Me.LblFiltre.Name = "LblFiltre"
        Me.LblFiltre.Size = New System.Drawing.Size(75, 21)
        Me.LblFiltre.TabIndex = 1
        Me.LblFiltre.Text = "Filtre"
        '
        'GrpDossier
        '
        Me.GrpDossier.BackColorInternal = System.Drawing.Color.WhiteSmoke
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.GrpDossier.ContentAreaAppearance = Appearance7
        Me.GrpDossier.Controls.Add(Me.BtnOpenDossier)
        Me.GrpDossier.Controls.Add(Me.LstDossier)
        Me.GrpDossier.Controls.Add(Me.OptDirBiblio)
        Me.GrpDossier.Controls.Add(Me.LblDossier)
        Me.GrpDossier.Location = New System.Drawing.Point(5, 5)
        Me.GrpDossier.Name = "GrpDossier"
        Me.GrpDossier.Size = New System.Drawing.Size(492, 79)
        Me.GrpDossier.TabIndex = 3
        Me.GrpDossier.Text = "Dossier"
        Me.GrpDossier.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'BtnOpenDossier
        '
        Me.BtnOpenDossier.AcceptsFocus = False
        Me.BtnOpenDossier.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        Me.BtnOpenDossier.Appearance = Appearance8
        Me.BtnOpenDossier.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOpenDossier.Location = New System.Drawing.Point(460, 50)
        Me.BtnOpenDossier.Name = "BtnOpenDossier"
        Me.BtnOpenDossier.Size = New System.Drawing.Size(26, 21)
        Me.BtnOpenDossier.TabIndex = 3
        '
        'LstDossier
        '
        Me.LstDossier.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstDossier.Location = New System.Drawing.Point(112, 50)
        Me.LstDossier.Name = "LstDossier"
        Me.LstDossier.Size = New System.Drawing.Size(342, 21)
        Me.LstDossier.TabIndex = 2
        '
        'OptDirBiblio
        '
        Me.OptDirBiblio.BackColor = System.Drawing.Color.Transparent
        Me.OptDirBiblio.Checked = True
        Me.OptDirBiblio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptDirBiblio.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptDirBiblio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptDirBiblio.Location = New System.Drawing.Point(10, 24)
        Me.OptDirBiblio.Name = "OptDirBiblio"
        Me.OptDirBiblio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptDirBiblio.Size = New System.Drawing.Size(476, 20)
        Me.OptDirBiblio.TabIndex = 0
        Me.OptDirBiblio.TabStop = False
        Me.OptDirBiblio.Text = "Rechercher à partir du dossier Bibliothèque"
        Me.OptDirBiblio.UseVisualStyleBackColor = False
        '
        'LblDossier
        '
        Me.LblDossier.BackColor = System.Drawing.Color.Transparent
        Me.LblDossier.Location = New System.Drawing.Point(10, 50)
        Me.LblDossier.Name = "LblDossier"
        Me.LblDossier.Size = New System.Drawing.Size(78, 18)
        Me.LblDossier.TabIndex = 1
        Me.LblDossier.Text = "Dossier"
        Me.LblDossier.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrpSaveSymbol
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.GrpSaveSymbol.ContentAreaAppearance = Appearance9
        Me.GrpSaveSymbol.Controls.Add(Me.LblSelectionCount)
        Me.GrpSaveSymbol.Controls.Add(Me.OptSave)
        Me.GrpSaveSymbol.Controls.Add(Me.UltraLabel2)
        Me.GrpSaveSymbol.Controls.Add(Me.LblSelection)
        Me.GrpSaveSymbol.Controls.Add(Me.BtnSelect)
        Me.GrpSaveSymbol.Controls.Add(Me.OptAlls)
        Me.GrpSaveSymbol.Location = New System.Drawing.Point(5, 236)
        Me.GrpSaveSymbol.Name = "GrpSaveSymbol"
        Me.GrpSaveSymbol.Size = New System.Drawing.Size(303, 135)
        Me.GrpSaveSymbol.TabIndex = 5
        Me.GrpSaveSymbol.Text = "Enregistrement"
        Me.GrpSaveSymbol.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LblSelectionCount
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.TextVAlignAsString = "Middle"
        Me.LblSelectionCount.Appearance = Appearance10
        Me.LblSelectionCount.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSelectionCount.Location = New System.Drawing.Point(10, 84)
        Me.LblSelectionCount.Name = "LblSelectionCount"
        Me.LblSelectionCount.Size = New System.Drawing.Size(282, 21)
        Me.LblSelectionCount.TabIndex = 5
        Me.LblSelectionCount.Text = "Aucune Sélection"
        '
        'OptSave
        '
        Me.OptSave.BackColor = System.Drawing.Color.Transparent
        Me.OptSave.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSave.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.OptSave.CheckedIndex = 0
        Me.OptSave.ItemOrigin = New System.Drawing.Point(3, 1)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Bloc"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Fichier"
        Me.OptSave.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.OptSave.ItemSpacingHorizontal = 20
        Me.OptSave.ItemSpacingVertical = 5
        Me.OptSave.Location = New System.Drawing.Point(158, 29)
        Me.OptSave.Name = "OptSave"
        Me.OptSave.Size = New System.Drawing.Size(134, 21)
        Me.OptSave.TabIndex = 1
        Me.OptSave.Text = "Bloc"
        '
        'UltraLabel2
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance11
        Me.UltraLabel2.BackColorInternal = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(10, 30)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(160, 21)
        Me.UltraLabel2.TabIndex = 0
        Me.UltraLabel2.Text = "Enregistre le Symbole dans :"
        '
        'LblSelection
        '
        Appearance12.TextHAlignAsString = "Right"
        Appearance12.TextVAlignAsString = "Middle"
        Me.LblSelection.Appearance = Appearance12
        Me.LblSelection.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSelection.Location = New System.Drawing.Point(129, 57)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(135, 21)
        Me.LblSelection.TabIndex = 3
        Me.LblSelection.Text = "Sélection"
        '
        'BtnSelect
        '
        Me.BtnSelect.AcceptsFocus = False
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnSelect.Appearance = Appearance13
        Me.BtnSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelect.Location = New System.Drawing.Point(270, 55)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(22, 22)
        Me.BtnSelect.TabIndex = 4
        Me.BtnSelect.TabStop = False
        '
        'OptAlls
        '
        Me.OptAlls.BackColor = System.Drawing.Color.Transparent
        Me.OptAlls.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptAlls.Checked = True
        Me.OptAlls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptAlls.Location = New System.Drawing.Point(10, 59)
        Me.OptAlls.Name = "OptAlls"
        Me.OptAlls.Size = New System.Drawing.Size(134, 18)
        Me.OptAlls.TabIndex = 2
        Me.OptAlls.Text = "Dessin Entier"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(5, 377)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 32)
        Me.BtnAnnuler.TabIndex = 2
        Me.BtnAnnuler.Text = "&Annuler"
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(401, 377)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 32)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "O&k"
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnAppliquer.Location = New System.Drawing.Point(299, 377)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 32)
        Me.BtnAppliquer.TabIndex = 1
        Me.BtnAppliquer.Text = "A&ppliquer"
        '
        'GrpOptPointBase
        '
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptPointBase.ContentAreaAppearance = Appearance14
        Me.GrpOptPointBase.Controls.Add(Me.ChpZ)
        Me.GrpOptPointBase.Controls.Add(Me.LblZ)
        Me.GrpOptPointBase.Controls.Add(Me.ChpY)
        Me.GrpOptPointBase.Controls.Add(Me.LblY)
        Me.GrpOptPointBase.Controls.Add(Me.ChpX)
        Me.GrpOptPointBase.Controls.Add(Me.LblX)
        Me.GrpOptPointBase.Controls.Add(Me.OptInsBase)
        Me.GrpOptPointBase.Controls.Add(Me.BtnPickPointBase)
        Me.GrpOptPointBase.Location = New System.Drawing.Point(314, 236)
        Me.GrpOptPointBase.Name = "GrpOptPointBase"
        Me.GrpOptPointBase.Size = New System.Drawing.Size(183, 135)
        Me.GrpOptPointBase.TabIndex = 6
        Me.GrpOptPointBase.Text = "Point de base"
        Me.GrpOptPointBase.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpZ
        '
        Me.ChpZ.BackColor = System.Drawing.SystemColors.Window
        Me.ChpZ.CustomNumFormat = ""
        Me.ChpZ.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpZ.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpZ.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpZ.Format = GaldaNex.TextBoxPlus.FormatType.None
        Me.ChpZ.FormatNumType = GaldaNex.TextBoxPlus.NumType.Automatic
        Me.ChpZ.Location = New System.Drawing.Point(22, 83)
        Me.ChpZ.Name = "ChpZ"
        Me.ChpZ.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpZ.Size = New System.Drawing.Size(119, 20)
        Me.ChpZ.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpZ.TabIndex = 5
        Me.ChpZ.Text = "0"
        Me.ChpZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpZ.TextHold = "0"
        Me.ChpZ.Value = CType(0.0R, Double)
        '
        'LblZ
        '
        Appearance15.TextHAlignAsString = "Left"
        Appearance15.TextVAlignAsString = "Middle"
        Me.LblZ.Appearance = Appearance15
        Me.LblZ.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblZ.Location = New System.Drawing.Point(7, 80)
        Me.LblZ.Name = "LblZ"
        Me.LblZ.Size = New System.Drawing.Size(21, 21)
        Me.LblZ.TabIndex = 4
        Me.LblZ.Text = "Z"
        '
        'ChpY
        '
        Me.ChpY.BackColor = System.Drawing.SystemColors.Window
        Me.ChpY.CustomNumFormat = ""
        Me.ChpY.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpY.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpY.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpY.Format = GaldaNex.TextBoxPlus.FormatType.None
        Me.ChpY.FormatNumType = GaldaNex.TextBoxPlus.NumType.Automatic
        Me.ChpY.Location = New System.Drawing.Point(22, 57)
        Me.ChpY.Name = "ChpY"
        Me.ChpY.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpY.Size = New System.Drawing.Size(119, 20)
        Me.ChpY.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpY.TabIndex = 3
        Me.ChpY.Text = "0"
        Me.ChpY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpY.TextHold = "0"
        Me.ChpY.Value = CType(0.0R, Double)
        '
        'LblY
        '
        Appearance16.TextHAlignAsString = "Left"
        Appearance16.TextVAlignAsString = "Middle"
        Me.LblY.Appearance = Appearance16
        Me.LblY.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblY.Location = New System.Drawing.Point(7, 54)
        Me.LblY.Name = "LblY"
        Me.LblY.Size = New System.Drawing.Size(21, 21)
        Me.LblY.TabIndex = 2
        Me.LblY.Text = "Y"
        '
        'ChpX
        '
        Me.ChpX.BackColor = System.Drawing.SystemColors.Window
        Me.ChpX.CustomNumFormat = ""
        Me.ChpX.EnabledBackColor = System.Drawing.Color.Empty
        Me.ChpX.EnterBackColor = System.Drawing.Color.Blue
        Me.ChpX.EnterForeColor = System.Drawing.Color.Yellow
        Me.ChpX.Format = GaldaNex.TextBoxPlus.FormatType.None
        Me.ChpX.FormatNumType = GaldaNex.TextBoxPlus.NumType.Automatic
        Me.ChpX.Location = New System.Drawing.Point(22, 31)
        Me.ChpX.Name = "ChpX"
        Me.ChpX.ReadOnlyBackColor = System.Drawing.Color.Empty
        Me.ChpX.Size = New System.Drawing.Size(119, 20)
        Me.ChpX.SpecialFolder = System.Environment.SpecialFolder.Desktop
        Me.ChpX.TabIndex = 1
        Me.ChpX.Text = "0"
        Me.ChpX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ChpX.TextHold = "0"
        Me.ChpX.Value = CType(0.0R, Double)
        '
        'LblX
        '
        Appearance17.TextHAlignAsString = "Left"
        Appearance17.TextVAlignAsString = "Middle"
        Me.LblX.Appearance = Appearance17
        Me.LblX.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblX.Location = New System.Drawing.Point(7, 28)
        Me.LblX.Name = "LblX"
        Me.LblX.Size = New System.Drawing.Size(21, 21)
        Me.LblX.TabIndex = 0
        Me.LblX.Text = "X"
        '
        'OptInsBase
        '
        Me.OptInsBase.BackColor = System.Drawing.Color.Transparent
        Me.OptInsBase.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptInsBase.Location = New System.Drawing.Point(7, 107)
        Me.OptInsBase.Name = "OptInsBase"
        Me.OptInsBase.Size = New System.Drawing.Size(156, 22)
        Me.OptInsBase.TabIndex = 6
        Me.OptInsBase.TabStop = False
        Me.OptInsBase.Text = "Spécifier à l'écran"
        '
        'BtnPickPointBase
        '
        Me.BtnPickPointBase.AcceptsFocus = False
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        Appearance18.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance18.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnPickPointBase.Appearance = Appearance18
        Me.BtnPickPointBase.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.BtnPickPointBase.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnPickPointBase.Location = New System.Drawing.Point(151, 31)
        Me.BtnPickPointBase.Name = "BtnPickPointBase"
        Me.BtnPickPointBase.Size = New System.Drawing.Size(22, 22)
        Me.BtnPickPointBase.TabIndex = 7
        Me.BtnPickPointBase.TabStop = False
        '
        'CFAcSymbole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(502, 416)
        Me.Controls.Add(Me.GrpOptPointBase)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GrpSaveSymbol)
        Me.Controls.Add(Me.GrpDossier)
        Me.Controls.Add(Me.GrpSymbole)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcSymbole"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Construction d'un Symbole"
        CType(Me.GrpSymbole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSymbole.ResumeLayout(False)
        Me.GrpSymbole.PerformLayout()
        CType(Me.ChpDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpSymbolName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbVue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFiltre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDossier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDossier.ResumeLayout(False)
        Me.GrpDossier.PerformLayout()
        CType(Me.LstDossier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpSaveSymbol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSaveSymbol.ResumeLayout(False)
        CType(Me.OptSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptPointBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptPointBase.ResumeLayout(False)
        Me.GrpOptPointBase.PerformLayout()
        CType(Me.OptInsBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrpSymbole As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrpDossier As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnOpenDossier As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstDossier As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Public WithEvents OptDirBiblio As System.Windows.Forms.CheckBox
    Friend WithEvents LblDossier As System.Windows.Forms.Label
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpFiltre As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFiltre As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents CbVue As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ChpSymbolName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblSymbolName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpSaveSymbol As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LblSelection As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OptAlls As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptSave As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ChpDimension As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDimension As Infragistics.Win.Misc.UltraLabel
    Public WithEvents OptUpper As System.Windows.Forms.CheckBox
    Friend WithEvents GrpOptPointBase As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ChpZ As GaldaNex.TextBoxPlus
    Friend WithEvents LblZ As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpY As GaldaNex.TextBoxPlus
    Friend WithEvents LblY As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpX As GaldaNex.TextBoxPlus
    Friend WithEvents LblX As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents OptInsBase As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnPickPointBase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblSelectionCount As Infragistics.Win.Misc.UltraLabel
End Class
