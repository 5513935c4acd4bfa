Namespace BrateVia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcReference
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
    'Elle peut être modifiée à l'aide du Concepteur Windows Form uniquement.  
    'Ne pas la modifier à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez une option de liste", Infragistics.Win.ToolTipImage.Info, "Options liste", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Reprend les Textes d'articles", Infragistics.Win.ToolTipImage.Info, "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer et Enregistrer les modifications", Infragistics.Win.ToolTipImage.Info, "Enregistrer", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Action lors de la sélection des élements dans la liste", Infragistics.Win.ToolTipImage.Info, "Options sélection liste", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez une option de liste", Infragistics.Win.ToolTipImage.Info, "Options liste", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcReference))
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer et Sélectionner les objets de la liste", Infragistics.Win.ToolTipImage.Info, "Sélectionner", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer sans aucune Action", Infragistics.Win.ToolTipImage.Info, "Fermer", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblEntity", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Handle")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EntityName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BlockName")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NbReference")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataChanged")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TblApplication")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TblReference")
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblApplication", 0)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Handle")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AppName")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AppVersion")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AppGroupe")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AppModule")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AppMacro")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblReference", 0)
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Handle")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoPrincipal")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("BaseName")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Matériel")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.GrpInfos = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptInformations = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.BtnSetInformation = New Infragistics.Win.Misc.UltraButton
        Me.ChpVue = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblVue = New Infragistics.Win.Misc.UltraLabel
        Me.ChpQte = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblQte = New Infragistics.Win.Misc.UltraLabel
        Me.ChpDésignation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblDésignation = New Infragistics.Win.Misc.UltraLabel
        Me.ChpNoArticle = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblNoArticle = New Infragistics.Win.Misc.UltraLabel
        Me.ChpTarif = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblTarif = New Infragistics.Win.Misc.UltraLabel
        Me.ChpFileName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblFileName = New Infragistics.Win.Misc.UltraLabel
        Me.ChpBlockName = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblBlockName = New Infragistics.Win.Misc.UltraLabel
        Me.ChpObjectType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblObjectType = New Infragistics.Win.Misc.UltraLabel
        Me.ChpHandle = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.LblHandle = New Infragistics.Win.Misc.UltraLabel
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptSelect = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.GrpListe = New Infragistics.Win.Misc.UltraGroupBox
        Me.OptListe = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.BtnSelectionner = New Infragistics.Win.Misc.UltraButton
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton
        Me.GridReference = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.MnuStripCommun = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxNewRef = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxDelRef = New System.Windows.Forms.ToolStripMenuItem
        Me.CtxSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.CtxDefTarif = New System.Windows.Forms.ToolStripMenuItem
        Me.CFTblReference_Fill_Panel = New System.Windows.Forms.Panel
        Me.UltraTabControl = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Ds_Reference = New TelreNex.DsReference
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInfos.SuspendLayout()
        CType(Me.OptInformations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpVue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpQte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpFileName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpBlockName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpObjectType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.OptSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpListe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpListe.SuspendLayout()
        CType(Me.OptListe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridReference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripCommun.SuspendLayout()
        Me.CFTblReference_Fill_Panel.SuspendLayout()
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl.SuspendLayout()
        CType(Me.Ds_Reference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpInfos)
        Me.UltraTabPageControl1.Controls.Add(Me.BtnSetInformation)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpVue)
        Me.UltraTabPageControl1.Controls.Add(Me.LblVue)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpQte)
        Me.UltraTabPageControl1.Controls.Add(Me.LblQte)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpDésignation)
        Me.UltraTabPageControl1.Controls.Add(Me.LblDésignation)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpNoArticle)
        Me.UltraTabPageControl1.Controls.Add(Me.LblNoArticle)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpTarif)
        Me.UltraTabPageControl1.Controls.Add(Me.LblTarif)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpFileName)
        Me.UltraTabPageControl1.Controls.Add(Me.LblFileName)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpBlockName)
        Me.UltraTabPageControl1.Controls.Add(Me.LblBlockName)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpObjectType)
        Me.UltraTabPageControl1.Controls.Add(Me.LblObjectType)
        Me.UltraTabPageControl1.Controls.Add(Me.ChpHandle)
        Me.UltraTabPageControl1.Controls.Add(Me.LblHandle)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(709, 220)
        '
        'GrpInfos
        '
        Me.GrpInfos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpInfos.ContentAreaAppearance = Appearance1
        Me.GrpInfos.Controls.Add(Me.OptInformations)
        Me.GrpInfos.Location = New System.Drawing.Point(562, 122)
        Me.GrpInfos.Name = "GrpInfos"
        Me.GrpInfos.Size = New System.Drawing.Size(142, 93)
        Me.GrpInfos.TabIndex = 21
        Me.GrpInfos.Text = "Options Informations"
        UltraToolTipInfo1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo1.ToolTipText = "Sélectionnez une option de liste"
        UltraToolTipInfo1.ToolTipTitle = "Options liste"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpInfos, UltraToolTipInfo1)
        Me.GrpInfos.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptInformations
        '
        Me.OptInformations.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptInformations.ItemOrigin = New System.Drawing.Point(2, 2)
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Aucune"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "No Principal"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Références"
        Me.OptInformations.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3})
        Me.OptInformations.ItemSpacingVertical = 5
        Me.OptInformations.Location = New System.Drawing.Point(5, 25)
        Me.OptInformations.Name = "OptInformations"
        Me.OptInformations.Size = New System.Drawing.Size(132, 60)
        Me.OptInformations.TabIndex = 0
        Me.OptInformations.TextIndentation = 3
        '
        'BtnSetInformation
        '
        Me.BtnSetInformation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnSetInformation.Appearance = Appearance2
        Me.BtnSetInformation.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnSetInformation.Location = New System.Drawing.Point(525, 122)
        Me.BtnSetInformation.Name = "BtnSetInformation"
        Me.BtnSetInformation.Size = New System.Drawing.Size(36, 93)
        Me.BtnSetInformation.TabIndex = 20
        UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo2.ToolTipText = "Reprend les Textes d'articles"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSetInformation, UltraToolTipInfo2)
        '
        'ChpVue
        '
        Me.ChpVue.Location = New System.Drawing.Point(562, 14)
        Me.ChpVue.Name = "ChpVue"
        Me.ChpVue.ReadOnly = True
        Me.ChpVue.Size = New System.Drawing.Size(142, 21)
        Me.ChpVue.TabIndex = 19
        '
        'LblVue
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.LblVue.Appearance = Appearance3
        Me.LblVue.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblVue.Location = New System.Drawing.Point(528, 14)
        Me.LblVue.Name = "LblVue"
        Me.LblVue.Size = New System.Drawing.Size(40, 21)
        Me.LblVue.TabIndex = 18
        Me.LblVue.Text = "Vue"
        '
        'ChpQte
        '
        Me.ChpQte.Location = New System.Drawing.Point(372, 95)
        Me.ChpQte.Name = "ChpQte"
        Me.ChpQte.ReadOnly = True
        Me.ChpQte.Size = New System.Drawing.Size(150, 21)
        Me.ChpQte.TabIndex = 17
        '
        'LblQte
        '
        Appearance4.TextVAlignAsString = "Middle"
        Me.LblQte.Appearance = Appearance4
        Me.LblQte.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblQte.Location = New System.Drawing.Point(266, 95)
        Me.LblQte.Name = "LblQte"
        Me.LblQte.Size = New System.Drawing.Size(100, 21)
        Me.LblQte.TabIndex = 16
        Me.LblQte.Text = "Qte"
        '
        'ChpDésignation
        '
        Me.ChpDésignation.Location = New System.Drawing.Point(110, 122)
        Me.ChpDésignation.Multiline = True
        Me.ChpDésignation.Name = "ChpDésignation"
        Me.ChpDésignation.Size = New System.Drawing.Size(412, 93)
        Me.ChpDésignation.TabIndex = 15
        '
        'LblDésignation
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblDésignation.Appearance = Appearance5
        Me.LblDésignation.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDésignation.Location = New System.Drawing.Point(4, 122)
        Me.LblDésignation.Name = "LblDésignation"
        Me.LblDésignation.Size = New System.Drawing.Size(180, 21)
        Me.LblDésignation.TabIndex = 14
        Me.LblDésignation.Text = "Désignation"
        '
        'ChpNoArticle
        '
        Me.ChpNoArticle.Location = New System.Drawing.Point(110, 95)
        Me.ChpNoArticle.Name = "ChpNoArticle"
        Me.ChpNoArticle.ReadOnly = True
        Me.ChpNoArticle.Size = New System.Drawing.Size(150, 21)
        Me.ChpNoArticle.TabIndex = 13
        '
        'LblNoArticle
        '
        Appearance6.TextVAlignAsString = "Middle"
        Me.LblNoArticle.Appearance = Appearance6
        Me.LblNoArticle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoArticle.Location = New System.Drawing.Point(4, 95)
        Me.LblNoArticle.Name = "LblNoArticle"
        Me.LblNoArticle.Size = New System.Drawing.Size(100, 21)
        Me.LblNoArticle.TabIndex = 12
        Me.LblNoArticle.Text = "No Article"
        '
        'ChpTarif
        '
        Me.ChpTarif.Location = New System.Drawing.Point(110, 68)
        Me.ChpTarif.Name = "ChpTarif"
        Me.ChpTarif.ReadOnly = True
        Me.ChpTarif.Size = New System.Drawing.Size(594, 21)
        Me.ChpTarif.TabIndex = 9
        '
        'LblTarif
        '
        Appearance7.TextVAlignAsString = "Middle"
        Me.LblTarif.Appearance = Appearance7
        Me.LblTarif.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTarif.Location = New System.Drawing.Point(4, 68)
        Me.LblTarif.Name = "LblTarif"
        Me.LblTarif.Size = New System.Drawing.Size(100, 21)
        Me.LblTarif.TabIndex = 8
        Me.LblTarif.Text = "Tarif"
        '
        'ChpFileName
        '
        Me.ChpFileName.Location = New System.Drawing.Point(372, 41)
        Me.ChpFileName.Name = "ChpFileName"
        Me.ChpFileName.ReadOnly = True
        Me.ChpFileName.Size = New System.Drawing.Size(332, 21)
        Me.ChpFileName.TabIndex = 7
        '
        'LblFileName
        '
        Appearance8.TextVAlignAsString = "Middle"
        Me.LblFileName.Appearance = Appearance8
        Me.LblFileName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblFileName.Location = New System.Drawing.Point(266, 41)
        Me.LblFileName.Name = "LblFileName"
        Me.LblFileName.Size = New System.Drawing.Size(100, 21)
        Me.LblFileName.TabIndex = 6
        Me.LblFileName.Text = "Path Symbole"
        '
        'ChpBlockName
        '
        Me.ChpBlockName.Location = New System.Drawing.Point(110, 41)
        Me.ChpBlockName.Name = "ChpBlockName"
        Me.ChpBlockName.ReadOnly = True
        Me.ChpBlockName.Size = New System.Drawing.Size(150, 21)
        Me.ChpBlockName.TabIndex = 5
        '
        'LblBlockName
        '
        Appearance9.TextVAlignAsString = "Middle"
        Me.LblBlockName.Appearance = Appearance9
        Me.LblBlockName.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblBlockName.Location = New System.Drawing.Point(4, 41)
        Me.LblBlockName.Name = "LblBlockName"
        Me.LblBlockName.Size = New System.Drawing.Size(100, 21)
        Me.LblBlockName.TabIndex = 4
        Me.LblBlockName.Text = "Nom Symbole"
        '
        'ChpObjectType
        '
        Me.ChpObjectType.Location = New System.Drawing.Point(372, 14)
        Me.ChpObjectType.Name = "ChpObjectType"
        Me.ChpObjectType.ReadOnly = True
        Me.ChpObjectType.Size = New System.Drawing.Size(150, 21)
        Me.ChpObjectType.TabIndex = 3
        '
        'LblObjectType
        '
        Appearance10.TextVAlignAsString = "Middle"
        Me.LblObjectType.Appearance = Appearance10
        Me.LblObjectType.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblObjectType.Location = New System.Drawing.Point(266, 14)
        Me.LblObjectType.Name = "LblObjectType"
        Me.LblObjectType.Size = New System.Drawing.Size(100, 21)
        Me.LblObjectType.TabIndex = 2
        Me.LblObjectType.Text = "Objet Type"
        '
        'ChpHandle
        '
        Me.ChpHandle.Location = New System.Drawing.Point(110, 14)
        Me.ChpHandle.Name = "ChpHandle"
        Me.ChpHandle.ReadOnly = True
        Me.ChpHandle.Size = New System.Drawing.Size(150, 21)
        Me.ChpHandle.TabIndex = 1
        '
        'LblHandle
        '
        Appearance11.TextVAlignAsString = "Middle"
        Me.LblHandle.Appearance = Appearance11
        Me.LblHandle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblHandle.Location = New System.Drawing.Point(4, 14)
        Me.LblHandle.Name = "LblHandle"
        Me.LblHandle.Size = New System.Drawing.Size(100, 21)
        Me.LblHandle.TabIndex = 0
        Me.LblHandle.Text = "Handle"
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(721, 62)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(166, 32)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo3.ToolTipText = "Fermer et Enregistrer les modifications"
        UltraToolTipInfo3.ToolTipTitle = "Enregistrer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo3)
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptions.ContentAreaAppearance = Appearance12
        Me.GrpOptions.Controls.Add(Me.OptSelect)
        Me.GrpOptions.Location = New System.Drawing.Point(723, 291)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(166, 76)
        Me.GrpOptions.TabIndex = 3
        Me.GrpOptions.Text = "Options sélection liste"
        UltraToolTipInfo4.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo4.ToolTipText = "Action lors de la sélection des élements dans la liste"
        UltraToolTipInfo4.ToolTipTitle = "Options sélection liste"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpOptions, UltraToolTipInfo4)
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptSelect
        '
        Appearance13.BackColorDisabled = System.Drawing.Color.Transparent
        Me.OptSelect.Appearance = Appearance13
        Me.OptSelect.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptSelect.ItemOrigin = New System.Drawing.Point(2, 2)
        ValueListItem4.DataValue = True
        ValueListItem4.DisplayText = "Sélectionner"
        ValueListItem5.DataValue = False
        ValueListItem5.DisplayText = "Surbrillence"
        Me.OptSelect.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem4, ValueListItem5})
        Me.OptSelect.ItemSpacingVertical = 5
        Me.OptSelect.Location = New System.Drawing.Point(5, 25)
        Me.OptSelect.Name = "OptSelect"
        Me.OptSelect.Size = New System.Drawing.Size(152, 43)
        Me.OptSelect.TabIndex = 0
        Me.OptSelect.TextIndentation = 3
        '
        'GrpListe
        '
        Me.GrpListe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.Transparent
        Me.GrpListe.ContentAreaAppearance = Appearance14
        Me.GrpListe.Controls.Add(Me.OptListe)
        Me.GrpListe.Location = New System.Drawing.Point(723, 373)
        Me.GrpListe.Name = "GrpListe"
        Me.GrpListe.Size = New System.Drawing.Size(166, 199)
        Me.GrpListe.TabIndex = 4
        Me.GrpListe.Text = "Options liste"
        UltraToolTipInfo5.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo5.ToolTipText = "Sélectionnez une option de liste"
        UltraToolTipInfo5.ToolTipTitle = "Options liste"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpListe, UltraToolTipInfo5)
        Me.GrpListe.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'OptListe
        '
        Me.OptListe.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.OptListe.ItemOrigin = New System.Drawing.Point(2, 2)
        ValueListItem6.DataValue = 0
        ValueListItem6.DisplayText = "Objets"
        ValueListItem7.DataValue = 1
        ValueListItem7.DisplayText = "Objets + Références"
        Me.OptListe.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7})
        Me.OptListe.ItemSpacingVertical = 5
        Me.OptListe.Location = New System.Drawing.Point(5, 25)
        Me.OptListe.Name = "OptListe"
        Me.OptListe.Size = New System.Drawing.Size(152, 60)
        Me.OptListe.TabIndex = 0
        Me.OptListe.TextIndentation = 3
        '
        'BtnSelectionner
        '
        Me.BtnSelectionner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.BtnSelectionner.Appearance = Appearance15
        Me.BtnSelectionner.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnSelectionner.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelectionner.Enabled = False
        Me.BtnSelectionner.Location = New System.Drawing.Point(721, 253)
        Me.BtnSelectionner.Name = "BtnSelectionner"
        Me.BtnSelectionner.Size = New System.Drawing.Size(166, 32)
        Me.BtnSelectionner.TabIndex = 2
        Me.BtnSelectionner.Text = "&Sélectionner"
        UltraToolTipInfo6.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo6.ToolTipText = "Fermer et Sélectionner les objets de la liste"
        UltraToolTipInfo6.ToolTipTitle = "Sélectionner"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnSelectionner, UltraToolTipInfo6)
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(721, 27)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(166, 32)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "O&k"
        UltraToolTipInfo7.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        UltraToolTipInfo7.ToolTipText = "Fermer sans aucune Action"
        UltraToolTipInfo7.ToolTipTitle = "Fermer"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnOK, UltraToolTipInfo7)
        '
        'GridReference
        '
        Me.GridReference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridReference.ContextMenuStrip = Me.MnuStripCommun
        Appearance16.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance16.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridReference.DisplayLayout.Appearance = Appearance16
        Me.GridReference.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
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
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10})
        UltraGridColumn11.Header.VisiblePosition = 0
        UltraGridColumn12.Header.VisiblePosition = 1
        UltraGridColumn13.Header.VisiblePosition = 2
        UltraGridColumn14.Header.VisiblePosition = 3
        UltraGridColumn15.Header.VisiblePosition = 4
        UltraGridColumn16.Header.VisiblePosition = 5
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16})
        UltraGridBand2.HeaderVisible = True
        UltraGridColumn17.Header.VisiblePosition = 0
        UltraGridColumn18.Header.VisiblePosition = 1
        UltraGridColumn19.Header.VisiblePosition = 2
        UltraGridColumn20.Header.VisiblePosition = 3
        UltraGridColumn21.Header.VisiblePosition = 4
        UltraGridColumn22.Header.VisiblePosition = 5
        UltraGridColumn23.Header.VisiblePosition = 6
        UltraGridColumn24.Header.VisiblePosition = 7
        UltraGridColumn25.Header.VisiblePosition = 8
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25})
        UltraGridBand3.HeaderVisible = True
        Me.GridReference.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridReference.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridReference.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridReference.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GridReference.DisplayLayout.CaptionAppearance = Appearance17
        Me.GridReference.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance18.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance18.BorderColor = System.Drawing.SystemColors.Window
        Me.GridReference.DisplayLayout.GroupByBox.Appearance = Appearance18
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridReference.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance19
        Me.GridReference.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance20.BackColor2 = System.Drawing.SystemColors.Control
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridReference.DisplayLayout.GroupByBox.PromptAppearance = Appearance20
        Me.GridReference.DisplayLayout.MaxColScrollRegions = 1
        Me.GridReference.DisplayLayout.MaxRowScrollRegions = 1
        Appearance21.BackColor = System.Drawing.SystemColors.Window
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridReference.DisplayLayout.Override.ActiveCellAppearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.Gainsboro
        Appearance22.ForeColor = System.Drawing.Color.Red
        Me.GridReference.DisplayLayout.Override.ActiveRowAppearance = Appearance22
        Me.GridReference.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.GridReference.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridReference.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridReference.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridReference.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Me.GridReference.DisplayLayout.Override.CardAreaAppearance = Appearance23
        Appearance24.BorderColor = System.Drawing.Color.Silver
        Appearance24.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridReference.DisplayLayout.Override.CellAppearance = Appearance24
        Me.GridReference.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridReference.DisplayLayout.Override.CellPadding = 0
        Appearance25.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridReference.DisplayLayout.Override.EditCellAppearance = Appearance25
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.GridReference.DisplayLayout.Override.GroupByRowAppearance = Appearance26
        Appearance27.TextHAlignAsString = "Left"
        Me.GridReference.DisplayLayout.Override.HeaderAppearance = Appearance27
        Me.GridReference.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridReference.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Appearance28.BorderColor = System.Drawing.Color.Silver
        Me.GridReference.DisplayLayout.Override.RowAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.Color.Gray
        Me.GridReference.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance29
        Me.GridReference.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridReference.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Me.GridReference.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridReference.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridReference.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridReference.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.GridReference.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridReference.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridReference.Location = New System.Drawing.Point(4, 253)
        Me.GridReference.Name = "GridReference"
        Me.GridReference.Size = New System.Drawing.Size(713, 319)
        Me.GridReference.TabIndex = 6
        Me.GridReference.Text = "Object(s) sélectionné(s)"
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        UltraToolTipInfo8.Appearance = Appearance31
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GridReference, UltraToolTipInfo8)
        Me.GridReference.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChangeOrLostFocus
        '
        'MnuStripCommun
        '
        Me.MnuStripCommun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxNewRef, Me.CtxDelRef, Me.CtxSep1, Me.CtxDefTarif})
        Me.MnuStripCommun.Name = "MnuStripCommun"
        Me.MnuStripCommun.Size = New System.Drawing.Size(212, 76)
        '
        'CtxNewRef
        '
        Me.CtxNewRef.Image = CType(resources.GetObject("CtxNewRef.Image"), System.Drawing.Image)
        Me.CtxNewRef.Name = "CtxNewRef"
        Me.CtxNewRef.Size = New System.Drawing.Size(211, 22)
        Me.CtxNewRef.Text = "Nouveau"
        '
        'CtxDelRef
        '
        Me.CtxDelRef.Image = CType(resources.GetObject("CtxDelRef.Image"), System.Drawing.Image)
        Me.CtxDelRef.Name = "CtxDelRef"
        Me.CtxDelRef.Size = New System.Drawing.Size(211, 22)
        Me.CtxDelRef.Text = "Supprimer"
        '
        'CtxSep1
        '
        Me.CtxSep1.Name = "CtxSep1"
        Me.CtxSep1.Size = New System.Drawing.Size(208, 6)
        '
        'CtxDefTarif
        '
        Me.CtxDefTarif.Image = CType(resources.GetObject("CtxDefTarif.Image"), System.Drawing.Image)
        Me.CtxDefTarif.Name = "CtxDefTarif"
        Me.CtxDefTarif.Size = New System.Drawing.Size(211, 22)
        Me.CtxDefTarif.Text = "Définir ce Tarif par défault"
        '
        'CFTblReference_Fill_Panel
        '
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.UltraTabControl)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.BtnOK)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.BtnSelectionner)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.GrpListe)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.GrpOptions)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.GridReference)
        Me.CFTblReference_Fill_Panel.Controls.Add(Me.BtnAnnuler)
        Me.CFTblReference_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CFTblReference_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFTblReference_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.CFTblReference_Fill_Panel.Name = "CFTblReference_Fill_Panel"
        Me.CFTblReference_Fill_Panel.Size = New System.Drawing.Size(892, 576)
        Me.CFTblReference_Fill_Panel.TabIndex = 0
        '
        'UltraTabControl
        '
        Me.UltraTabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl.Controls.Add(Me.Tab)
        Me.UltraTabControl.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl.Location = New System.Drawing.Point(4, 3)
        Me.UltraTabControl.Name = "UltraTabControl"
        Me.UltraTabControl.SharedControlsPage = Me.Tab
        Me.UltraTabControl.Size = New System.Drawing.Size(713, 246)
        Me.UltraTabControl.TabIndex = 5
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Information"
        Me.UltraTabControl.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'Tab
        '
        Me.Tab.Location = New System.Drawing.Point(-10000, -10000)
        Me.Tab.Name = "Tab"
        Me.Tab.Size = New System.Drawing.Size(709, 220)
        '
        'Ds_Reference
        '
        Me.Ds_Reference.DataSetName = "DsReference"
        Me.Ds_Reference.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CFAcReference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(892, 576)
        Me.Controls.Add(Me.CFTblReference_Fill_Panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "CFAcReference"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Réferences d'Objets SELREVEL"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.GrpInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInfos.ResumeLayout(False)
        CType(Me.OptInformations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpVue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpQte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoArticle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpFileName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpBlockName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpObjectType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        CType(Me.OptSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpListe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpListe.ResumeLayout(False)
        CType(Me.OptListe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridReference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripCommun.ResumeLayout(False)
        Me.CFTblReference_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl.ResumeLayout(False)
        CType(Me.Ds_Reference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GridReference As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents GrpOptions As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptSelect As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents GrpListe As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptListe As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents CFTblReference_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents MnuStripCommun As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CtxNewRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxDelRef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CtxSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CtxDefTarif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSelectionner As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Tab As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Ds_Reference As TelreNex.DsReference
    Friend WithEvents ChpObjectType As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblObjectType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpHandle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblHandle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpFileName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblFileName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpBlockName As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblBlockName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpDésignation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblDésignation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpNoArticle As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblNoArticle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpTarif As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblTarif As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpVue As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblVue As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ChpQte As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents LblQte As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents BtnSetInformation As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpInfos As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptInformations As Infragistics.Win.UltraWinEditors.UltraOptionSet
End Class
End Namespace
