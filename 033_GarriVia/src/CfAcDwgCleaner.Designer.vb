<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFAcDwgCleaner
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
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs et Fermer", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprime les images raster (Nettoyer) dans les définitions de Bloc", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprime les points Nodaux dans les définitions de Bloc", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Purge le document", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Options de nettoyage", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance10000 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1000 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Elimine les Attributs (/A,/F,/H,/C,/P..etc) dans l'index du texte", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13000 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1300 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem10000 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem1000 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcDwgCleaner))
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les valeurs", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1400 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo25 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprime les points Nodaux dans le dessin", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo26 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprime les images raster (Nettoyer) dans le dessin", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo27 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Valeurs par défaut", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo28 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Ouvrir le dwg Test de cette fonction...", Infragistics.Win.ToolTipImage.[Default], "Action :", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo29 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.GrpOptBlocks = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptWipeOutBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptNodalBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptSolideBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptHatchBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptRefBlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpLayers = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptSaveLayersState = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.DlgColorIndex = New System.Windows.Forms.Panel()
        Me.LblColor = New Infragistics.Win.Misc.UltraLabel()
        Me.OptLayerColor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpDocument = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptPurgeAll = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptDimStyle = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpSelection = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LstProfil = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.LblSelection = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnSelect = New Infragistics.Win.Misc.UltraButton()
        Me.OptAlls = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpOptEntities = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptMaillage = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Opt3DSolide = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.LblNouveau = New System.Windows.Forms.Label()
        Me.OptTextStyle = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptColorByLayer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptPolylignes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptLineWidth = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptEntities = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpHatch = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LstLayerHatch = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptSetHatch = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.OptHatch = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpSolide = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LstLayerSolide = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptSetSolide = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.OptSolide = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.GrpHatchSOLID = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptHatchSolidInBlock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptHatchSolidInDoc = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptHatchSolid = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptNodal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpDrawing = New Infragistics.Win.Misc.UltraGroupBox()
        Me.OptWipeOut = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnDefaut = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.BtnLoadDwgTest = New Infragistics.Win.Misc.UltraButton()
        Me.OptCtrlZposition = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.GrpOptBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptBlocks.SuspendLayout()
        CType(Me.OptWipeOutBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptNodalBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSolideBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptHatchBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpLayers.SuspendLayout()
        CType(Me.OptSaveLayersState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptLayerColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDocument.SuspendLayout()
        CType(Me.OptPurgeAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptDimStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSelection.SuspendLayout()
        CType(Me.LstProfil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptEntities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptEntities.SuspendLayout()
        CType(Me.OptMaillage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Opt3DSolide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptTextStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptColorByLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpHatch.SuspendLayout()
        CType(Me.LstLayerHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSetHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpSolide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSolide.SuspendLayout()
        CType(Me.LstLayerSolide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSetSolide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptSolide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpHatchSOLID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpHatchSOLID.SuspendLayout()
        CType(Me.OptHatchSolidInBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptHatchSolidInDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptHatchSolid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptNodal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpDrawing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDrawing.SuspendLayout()
        CType(Me.OptWipeOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCtrlZposition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(6, 596)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(108, 32)
        Me.BtnAnnuler.TabIndex = 0
        Me.BtnAnnuler.Text = "&Annuler"
        UltraToolTipInfo1.ToolTipText = "Annuler"
        UltraToolTipInfo1.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo1)
        '
        'BtnOk
        '
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(472, 596)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(108, 32)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "O&k"
        UltraToolTipInfo2.ToolTipText = "Appliquer les valeurs et Fermer"
        UltraToolTipInfo2.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo2)
        '
        'GrpOptBlocks
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptBlocks.ContentAreaAppearance = Appearance1
        Me.GrpOptBlocks.Controls.Add(Me.OptWipeOutBlocks)
        Me.GrpOptBlocks.Controls.Add(Me.OptNodalBlocks)
        Me.GrpOptBlocks.Controls.Add(Me.OptSolideBlocks)
        Me.GrpOptBlocks.Controls.Add(Me.OptHatchBlocks)
        Me.GrpOptBlocks.Controls.Add(Me.OptRefBlocks)
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpOptBlocks.HeaderAppearance = Appearance2
        Me.GrpOptBlocks.Location = New System.Drawing.Point(7, 67)
        Me.GrpOptBlocks.Name = "GrpOptBlocks"
        Me.GrpOptBlocks.Size = New System.Drawing.Size(284, 135)
        Me.GrpOptBlocks.TabIndex = 6
        Me.GrpOptBlocks.Text = "Options définitions de bloc"
        Me.GrpOptBlocks.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptWipeOutBlocks
        '
        Me.OptWipeOutBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptWipeOutBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptWipeOutBlocks.Location = New System.Drawing.Point(30, 102)
        Me.OptWipeOutBlocks.Name = "OptWipeOutBlocks"
        Me.OptWipeOutBlocks.Size = New System.Drawing.Size(246, 18)
        Me.OptWipeOutBlocks.TabIndex = 4
        Me.OptWipeOutBlocks.Text = "Supprimer les images raster (Nettoyer)"
        UltraToolTipInfo3.ToolTipText = "Supprime les images raster (Nettoyer) dans les définitions de Bloc"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptWipeOutBlocks, UltraToolTipInfo3)
        '
        'OptNodalBlocks
        '
        Me.OptNodalBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptNodalBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptNodalBlocks.Location = New System.Drawing.Point(30, 82)
        Me.OptNodalBlocks.Name = "OptNodalBlocks"
        Me.OptNodalBlocks.Size = New System.Drawing.Size(246, 18)
        Me.OptNodalBlocks.TabIndex = 3
        Me.OptNodalBlocks.Text = "Supprimer les points Nodaux"
        UltraToolTipInfo4.ToolTipText = "Supprime les points Nodaux dans les définitions de Bloc"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptNodalBlocks, UltraToolTipInfo4)
        '
        'OptSolideBlocks
        '
        Me.OptSolideBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptSolideBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSolideBlocks.Location = New System.Drawing.Point(30, 62)
        Me.OptSolideBlocks.Name = "OptSolideBlocks"
        Me.OptSolideBlocks.Size = New System.Drawing.Size(246, 18)
        Me.OptSolideBlocks.TabIndex = 2
        Me.OptSolideBlocks.Text = "Traiter les types SOLID"
        UltraToolTipInfo5.ToolTipTextFormatted = resources.GetString("UltraToolTipInfo27.ToolTipTextFormatted")
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptSolideBlocks, UltraToolTipInfo5)
        '
        'OptHatchBlocks
        '
        Me.OptHatchBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptHatchBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptHatchBlocks.Location = New System.Drawing.Point(30, 42)
        Me.OptHatchBlocks.Name = "OptHatchBlocks"
        Me.OptHatchBlocks.Size = New System.Drawing.Size(246, 18)
        Me.OptHatchBlocks.TabIndex = 1
        Me.OptHatchBlocks.Text = "Traiter les Hachures"
        UltraToolTipInfo6.ToolTipTextFormatted = "Traite les Hachures dans les définitions de Bloc<br/><br/>Voir les options dans l" &
            "e groupe : <span style=""font-weight:bold;"">Traitement des hachures</span>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptHatchBlocks, UltraToolTipInfo6)
        '
        'OptRefBlocks
        '
        Me.OptRefBlocks.BackColor = System.Drawing.Color.Transparent
        Me.OptRefBlocks.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptRefBlocks.Location = New System.Drawing.Point(8, 22)
        Me.OptRefBlocks.Name = "OptRefBlocks"
        Me.OptRefBlocks.Size = New System.Drawing.Size(270, 18)
        Me.OptRefBlocks.TabIndex = 0
        Me.OptRefBlocks.Text = "Nettoyer les définitions de  bloc"
        '
        'GrpLayers
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.GrpLayers.ContentAreaAppearance = Appearance3
        Me.GrpLayers.Controls.Add(Me.OptSaveLayersState)
        Me.GrpLayers.Controls.Add(Me.DlgColorIndex)
        Me.GrpLayers.Controls.Add(Me.LblColor)
        Me.GrpLayers.Controls.Add(Me.OptLayerColor)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpLayers.HeaderAppearance = Appearance4
        Me.GrpLayers.Location = New System.Drawing.Point(7, 317)
        Me.GrpLayers.Name = "GrpLayers"
        Me.GrpLayers.Size = New System.Drawing.Size(284, 103)
        Me.GrpLayers.TabIndex = 10
        Me.GrpLayers.Text = "Options Calques"
        Me.GrpLayers.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptSaveLayersState
        '
        Me.OptSaveLayersState.BackColor = System.Drawing.Color.Transparent
        Me.OptSaveLayersState.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSaveLayersState.Location = New System.Drawing.Point(8, 69)
        Me.OptSaveLayersState.Name = "OptSaveLayersState"
        Me.OptSaveLayersState.Size = New System.Drawing.Size(270, 18)
        Me.OptSaveLayersState.TabIndex = 2
        Me.OptSaveLayersState.Text = "Sauvegarde l'état des Calques"
        UltraToolTipInfo7.ToolTipTextFormatted = "Sauve l'état des calques dans le gestionnaire des états de calque<br/><br/>Voir la c" &
            "ommande : ETATCALQUE<br/>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptSaveLayersState, UltraToolTipInfo7)
        '
        'DlgColorIndex
        '
        Me.DlgColorIndex.BackColor = System.Drawing.Color.Red
        Me.DlgColorIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DlgColorIndex.Location = New System.Drawing.Point(253, 38)
        Me.DlgColorIndex.Name = "DlgColorIndex"
        Me.DlgColorIndex.Size = New System.Drawing.Size(25, 25)
        Me.DlgColorIndex.TabIndex = 3
        '
        'LblColor
        '
        Appearance5.TextVAlignAsString = "Middle"
        Me.LblColor.Appearance = Appearance5
        Me.LblColor.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblColor.Location = New System.Drawing.Point(24, 42)
        Me.LblColor.Name = "LblColor"
        Me.LblColor.Size = New System.Drawing.Size(223, 18)
        Me.LblColor.TabIndex = 1
        Me.LblColor.Text = "Couleur des Calques"
        UltraToolTipInfo8.ToolTipTextFormatted = "Couleur des calques de l'option : Change la couleur des calques au dessus"
        Me.UltraToolTipManager.SetUltraToolTip(Me.LblColor, UltraToolTipInfo8)
        '
        'OptLayerColor
        '
        Me.OptLayerColor.BackColor = System.Drawing.Color.Transparent
        Me.OptLayerColor.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptLayerColor.Location = New System.Drawing.Point(8, 22)
        Me.OptLayerColor.Name = "OptLayerColor"
        Me.OptLayerColor.Size = New System.Drawing.Size(270, 18)
        Me.OptLayerColor.TabIndex = 0
        Me.OptLayerColor.Text = "Change la couleur des calques"
        UltraToolTipInfo9.ToolTipTextFormatted = "Change la <span style=""font-weight:bold;"">Couleur </span>des calques : Couleur de" &
            "s Calques en dessous"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptLayerColor, UltraToolTipInfo9)
        '
        'GrpDocument
        '
        Me.GrpDocument.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.GrpDocument.ContentAreaAppearance = Appearance6
        Me.GrpDocument.Controls.Add(Me.OptPurgeAll)
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.MediumOrchid
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpDocument.HeaderAppearance = Appearance7
        Me.GrpDocument.Location = New System.Drawing.Point(8, 546)
        Me.GrpDocument.Name = "GrpDocument"
        Me.GrpDocument.Size = New System.Drawing.Size(572, 44)
        Me.GrpDocument.TabIndex = 13
        Me.GrpDocument.Text = "Options document"
        Me.GrpDocument.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptPurgeAll
        '
        Me.OptPurgeAll.BackColor = System.Drawing.Color.Transparent
        Me.OptPurgeAll.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPurgeAll.Location = New System.Drawing.Point(8, 22)
        Me.OptPurgeAll.Name = "OptPurgeAll"
        Me.OptPurgeAll.Size = New System.Drawing.Size(270, 18)
        Me.OptPurgeAll.TabIndex = 0
        Me.OptPurgeAll.Text = "Purger le document"
        UltraToolTipInfo10.ToolTipText = "Purge le document"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptPurgeAll, UltraToolTipInfo10)
        '
        'OptDimStyle
        '
        Me.OptDimStyle.BackColor = System.Drawing.Color.Transparent
        Me.OptDimStyle.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptDimStyle.Location = New System.Drawing.Point(8, 90)
        Me.OptDimStyle.Name = "OptDimStyle"
        Me.OptDimStyle.Size = New System.Drawing.Size(268, 18)
        Me.OptDimStyle.TabIndex = 3
        Me.OptDimStyle.Text = "Change les Styles de cotes"
        UltraToolTipInfo11.ToolTipTextFormatted = "Change les <span style=""font-weight:bold;"">Couleurs </span>des styles de cotes su" &
            "r : DUCALQUE"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptDimStyle, UltraToolTipInfo11)
        '
        'GrpSelection
        '
        Me.GrpSelection.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.GrpSelection.ContentAreaAppearance = Appearance8
        Me.GrpSelection.Controls.Add(Me.LstProfil)
        Me.GrpSelection.Controls.Add(Me.LblSelection)
        Me.GrpSelection.Controls.Add(Me.BtnSelect)
        Me.GrpSelection.Controls.Add(Me.OptAlls)
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpSelection.HeaderAppearance = Appearance9
        Me.GrpSelection.Location = New System.Drawing.Point(6, 6)
        Me.GrpSelection.Name = "GrpSelection"
        Me.GrpSelection.Size = New System.Drawing.Size(574, 55)
        Me.GrpSelection.TabIndex = 5
        Me.GrpSelection.Text = "Sélection"
        Me.GrpSelection.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LstProfil
        '
        Me.LstProfil.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Valeurs enregistrées"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Défaut"
        ValueListItem3.DataValue = 2
        ValueListItem3.DisplayText = "Défaut grisé"
        ValueListItem4.DataValue = 3
        ValueListItem4.DisplayText = "Traiter les Hachures et Types SOLID"
        ValueListItem5.DataValue = 4
        ValueListItem5.DisplayText = "Supprime les Hachures SOLID"
        Me.LstProfil.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5})
        Me.LstProfil.LimitToList = True
        Me.LstProfil.Location = New System.Drawing.Point(8, 24)
        Me.LstProfil.MaxDropDownItems = 20
        Me.LstProfil.Name = "LstProfil"
        Me.LstProfil.Nullable = False
        Me.LstProfil.Size = New System.Drawing.Size(278, 21)
        Me.LstProfil.TabIndex = 0
        UltraToolTipInfo12.ToolTipText = "Options de nettoyage"
        Me.UltraToolTipManager.SetUltraToolTip(Me.LstProfil, UltraToolTipInfo12)
        '
        'LblSelection
        '
        Appearance10000.TextHAlignAsString = "Right"
        Appearance10000.TextVAlignAsString = "Middle"
        Me.LblSelection.Appearance = Appearance10000
        Me.LblSelection.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblSelection.Location = New System.Drawing.Point(466, 24)
        Me.LblSelection.Name = "LblSelection"
        Me.LblSelection.Size = New System.Drawing.Size(71, 21)
        Me.LblSelection.TabIndex = 2
        Me.LblSelection.Text = "Sélection"
        '
        'BtnSelect
        '
        Me.BtnSelect.AcceptsFocus = False
        Appearance10.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.BtnSelect.Appearance = Appearance10
        Me.BtnSelect.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnSelect.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.BtnSelect.Location = New System.Drawing.Point(543, 24)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(22, 22)
        Me.BtnSelect.TabIndex = 3
        Me.BtnSelect.TabStop = False
        '
        'OptAlls
        '
        Me.OptAlls.BackColor = System.Drawing.Color.Transparent
        Me.OptAlls.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptAlls.Checked = True
        Me.OptAlls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptAlls.Location = New System.Drawing.Point(352, 27)
        Me.OptAlls.Name = "OptAlls"
        Me.OptAlls.Size = New System.Drawing.Size(108, 18)
        Me.OptAlls.TabIndex = 1
        Me.OptAlls.Text = "Dessin Entier"
        '
        'GrpOptEntities
        '
        Me.GrpOptEntities.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Left
        Appearance100.BackColor = System.Drawing.Color.Transparent
        Me.GrpOptEntities.ContentAreaAppearance = Appearance100
        Me.GrpOptEntities.Controls.Add(Me.Label1)
        Me.GrpOptEntities.Controls.Add(Me.OptCtrlZposition)
        Me.GrpOptEntities.Controls.Add(Me.OptMaillage)
        Me.GrpOptEntities.Controls.Add(Me.Opt3DSolide)
        Me.GrpOptEntities.Controls.Add(Me.OptDimStyle)
        Me.GrpOptEntities.Controls.Add(Me.LblNouveau)
        Me.GrpOptEntities.Controls.Add(Me.OptTextStyle)
        Me.GrpOptEntities.Controls.Add(Me.OptColorByLayer)
        Me.GrpOptEntities.Controls.Add(Me.OptPolylignes)
        Me.GrpOptEntities.Controls.Add(Me.OptLineWidth)
        Appearance1000.BackColor = System.Drawing.Color.Black
        Appearance1000.BackColor2 = System.Drawing.Color.Gray
        Appearance1000.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1000.ForeColor = System.Drawing.Color.White
        Me.GrpOptEntities.HeaderAppearance = Appearance1000
        Me.GrpOptEntities.Location = New System.Drawing.Point(7, 426)
        Me.GrpOptEntities.Name = "GrpOptEntities"
        Me.GrpOptEntities.Size = New System.Drawing.Size(573, 114)
        Me.GrpOptEntities.TabIndex = 12
        Me.GrpOptEntities.Text = "Entités dans le dessin et les définitions de bloc"
        Me.GrpOptEntities.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptMaillage
        '
        Me.OptMaillage.BackColor = System.Drawing.Color.Transparent
        Me.OptMaillage.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptMaillage.Location = New System.Drawing.Point(297, 50)
        Me.OptMaillage.Name = "OptMaillage"
        Me.OptMaillage.Size = New System.Drawing.Size(267, 18)
        Me.OptMaillage.TabIndex = 5
        Me.OptMaillage.Text = "Supprimer les Maillages"
        UltraToolTipInfo13.ToolTipTextFormatted = "Supprime les <span style=""font-weight:bold;"">Maillages</span>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptMaillage, UltraToolTipInfo13)
        '
        'Opt3DSolide
        '
        Me.Opt3DSolide.BackColor = System.Drawing.Color.Transparent
        Me.Opt3DSolide.BackColorInternal = System.Drawing.Color.Transparent
        Me.Opt3DSolide.Location = New System.Drawing.Point(8, 70)
        Me.Opt3DSolide.Name = "Opt3DSolide"
        Me.Opt3DSolide.Size = New System.Drawing.Size(277, 18)
        Me.Opt3DSolide.TabIndex = 2
        Me.Opt3DSolide.Text = "Supprimer les solides 3D"
        UltraToolTipInfo14.ToolTipTextFormatted = "Supprime les <span style=""font-weight:bold;"">solides 3D</span><br/><br/>Voir aussi" &
            " pour convertir les objets 3D en 2D la Commande : FLATTEN"
        Me.UltraToolTipManager.SetUltraToolTip(Me.Opt3DSolide, UltraToolTipInfo14)
        '
        'LblNouveau
        '
        Me.LblNouveau.ForeColor = System.Drawing.Color.Red
        Me.LblNouveau.Location = New System.Drawing.Point(467, 69)
        Me.LblNouveau.Name = "LblNouveau"
        Me.LblNouveau.Size = New System.Drawing.Size(97, 18)
        Me.LblNouveau.TabIndex = 8
        Me.LblNouveau.Text = "(Nouveau)"
        Me.LblNouveau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptTextStyle
        '
        Me.OptTextStyle.BackColor = System.Drawing.Color.Transparent
        Me.OptTextStyle.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptTextStyle.Location = New System.Drawing.Point(297, 70)
        Me.OptTextStyle.Name = "OptTextStyle"
        Me.OptTextStyle.Size = New System.Drawing.Size(141, 18)
        Me.OptTextStyle.TabIndex = 6
        Me.OptTextStyle.Text = "Style de Texte"
        UltraToolTipInfo15.ToolTipText = "Elimine les Attributs (/A,/F,/H,/C,/P..etc) dans l'index du texte"
        UltraToolTipInfo15.ToolTipTextFormatted = resources.GetString("UltraToolTipInfo16.ToolTipTextFormatted")
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptTextStyle, UltraToolTipInfo15)
        '
        'OptColorByLayer
        '
        Me.OptColorByLayer.BackColor = System.Drawing.Color.Transparent
        Me.OptColorByLayer.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptColorByLayer.Location = New System.Drawing.Point(8, 30)
        Me.OptColorByLayer.Name = "OptColorByLayer"
        Me.OptColorByLayer.Size = New System.Drawing.Size(253, 18)
        Me.OptColorByLayer.TabIndex = 0
        Me.OptColorByLayer.Text = "Couleur DuCalque"
        UltraToolTipInfo16.ToolTipTextFormatted = "Change la proriété&edsp;&edsp;<span style=""font-weight:bold;"">Couleur </span>de" &
            " toutes entitées du dessin&edsp;&edsp;sur : DUCALQUE<br/><br/>Voir aussi la Commande" &
            " : DEFDUCALQUE<br/>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptColorByLayer, UltraToolTipInfo16)
        '
        'OptPolylignes
        '
        Me.OptPolylignes.BackColor = System.Drawing.Color.Transparent
        Me.OptPolylignes.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptPolylignes.Location = New System.Drawing.Point(297, 30)
        Me.OptPolylignes.Name = "OptPolylignes"
        Me.OptPolylignes.Size = New System.Drawing.Size(245, 18)
        Me.OptPolylignes.TabIndex = 4
        Me.OptPolylignes.Text = "Largeur globale des Polylignes > 0"
        UltraToolTipInfo17.ToolTipTextFormatted = "Change la <span style=""font-weight:bold;"">largeur globale</span> des <span style=" &
            """font-weight:normal;"">polylignes </span>sur : Epaisseur = 0"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptPolylignes, UltraToolTipInfo17)
        '
        'OptLineWidth
        '
        Me.OptLineWidth.BackColor = System.Drawing.Color.Transparent
        Me.OptLineWidth.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptLineWidth.Location = New System.Drawing.Point(8, 50)
        Me.OptLineWidth.Name = "OptLineWidth"
        Me.OptLineWidth.Size = New System.Drawing.Size(253, 18)
        Me.OptLineWidth.TabIndex = 1
        Me.OptLineWidth.Text = "Epaisseur de ligne DuCalque"
        UltraToolTipInfo18.ToolTipTextFormatted = "Change la proriété&edsp;&edsp;<span style=""font-weight:bold;"">épaisseur de ligne<" &
            "/span> de toutes entitées du dessin&edsp;&edsp;sur : DUCALQUE<br/><br/>Voir aussi la " &
            "Commande : DEFDUCALQUE"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptLineWidth, UltraToolTipInfo18)
        '
        'OptEntities
        '
        Me.OptEntities.BackColor = System.Drawing.Color.Transparent
        Me.OptEntities.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptEntities.Location = New System.Drawing.Point(8, 21)
        Me.OptEntities.Name = "OptEntities"
        Me.OptEntities.Size = New System.Drawing.Size(267, 18)
        Me.OptEntities.TabIndex = 0
        Me.OptEntities.Text = "Nettoyer les Entités"
        '
        'GrpHatch
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpHatch.ContentAreaAppearance = Appearance11
        Me.GrpHatch.Controls.Add(Me.LstLayerHatch)
        Me.GrpHatch.Controls.Add(Me.OptSetHatch)
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.IndianRed
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpHatch.HeaderAppearance = Appearance12
        Me.GrpHatch.Location = New System.Drawing.Point(7, 208)
        Me.GrpHatch.Name = "GrpHatch"
        Me.GrpHatch.Size = New System.Drawing.Size(284, 103)
        Me.GrpHatch.TabIndex = 8
        Me.GrpHatch.Text = "Traitement des hachures"
        Me.GrpHatch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LstLayerHatch
        '
        Me.LstLayerHatch.Location = New System.Drawing.Point(8, 75)
        Me.LstLayerHatch.MaxDropDownItems = 20
        Me.LstLayerHatch.Name = "LstLayerHatch"
        Me.LstLayerHatch.Size = New System.Drawing.Size(270, 21)
        Me.LstLayerHatch.TabIndex = 0
        Me.LstLayerHatch.Text = "SSDWGCLEANER_HATCH"
        '
        'OptSetHatch
        '
        Me.OptSetHatch.BackColor = System.Drawing.Color.Transparent
        Me.OptSetHatch.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetHatch.CheckedIndex = 0
        Me.OptSetHatch.ItemOrigin = New System.Drawing.Point(2, 2)
        ValueListItem6.DataValue = 0
        ValueListItem6.DisplayText = "Supprimer les Hachures"
        ValueListItem7.DataValue = 1
        ValueListItem7.DisplayText = "dans un Calque spécifique"
        Me.OptSetHatch.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem6, ValueListItem7})
        Me.OptSetHatch.ItemSpacingVertical = 5
        Me.OptSetHatch.Location = New System.Drawing.Point(8, 25)
        Me.OptSetHatch.Name = "OptSetHatch"
        Me.OptSetHatch.Size = New System.Drawing.Size(268, 47)
        Me.OptSetHatch.TabIndex = 1
        Me.OptSetHatch.Text = "Supprimer les Hachures"
        '
        'OptHatch
        '
        Me.OptHatch.BackColor = System.Drawing.Color.Transparent
        Me.OptHatch.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptHatch.Location = New System.Drawing.Point(30, 42)
        Me.OptHatch.Name = "OptHatch"
        Me.OptHatch.Size = New System.Drawing.Size(246, 18)
        Me.OptHatch.TabIndex = 1
        Me.OptHatch.Text = "Traiter les Hachures"
        UltraToolTipInfo19.ToolTipTextFormatted = "Traite les Hachures dans le dessin<br/><br/>Voir les options dans le groupe : <span" &
            " style=""font-weight:bold;"">Traitement des hachures</span>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptHatch, UltraToolTipInfo19)
        '
        'GrpSolide
        '
        Appearance13000.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpSolide.ContentAreaAppearance = Appearance13000
        Me.GrpSolide.Controls.Add(Me.LstLayerSolide)
        Me.GrpSolide.Controls.Add(Me.OptSetSolide)
        Appearance1300.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance1300.BackColor2 = System.Drawing.Color.Teal
        Appearance1300.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpSolide.HeaderAppearance = Appearance1300
        Me.GrpSolide.Location = New System.Drawing.Point(297, 208)
        Me.GrpSolide.Name = "GrpSolide"
        Me.GrpSolide.Size = New System.Drawing.Size(284, 103)
        Me.GrpSolide.TabIndex = 9
        Me.GrpSolide.Text = "Traitement des types SOLID"
        Me.GrpSolide.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'LstLayerSolide
        '
        Me.LstLayerSolide.Location = New System.Drawing.Point(7, 74)
        Me.LstLayerSolide.MaxDropDownItems = 20
        Me.LstLayerSolide.Name = "LstLayerSolide"
        Me.LstLayerSolide.Size = New System.Drawing.Size(270, 21)
        Me.LstLayerSolide.TabIndex = 1
        Me.LstLayerSolide.Text = "SSDWGCLEANER_SOLIDE"
        '
        'OptSetSolide
        '
        Me.OptSetSolide.BackColor = System.Drawing.Color.Transparent
        Me.OptSetSolide.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSetSolide.CheckedIndex = 0
        Me.OptSetSolide.ItemOrigin = New System.Drawing.Point(2, 2)
        ValueListItem10000.DataValue = 0
        ValueListItem10000.DisplayText = "Supprimer les Solides"
        ValueListItem1000.DataValue = 1
        ValueListItem1000.DisplayText = "dans un Calque spécifique"
        Me.OptSetSolide.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem10000, ValueListItem1000})
        Me.OptSetSolide.ItemSpacingVertical = 5
        Me.OptSetSolide.Location = New System.Drawing.Point(7, 24)
        Me.OptSetSolide.Name = "OptSetSolide"
        Me.OptSetSolide.Size = New System.Drawing.Size(268, 47)
        Me.OptSetSolide.TabIndex = 0
        Me.OptSetSolide.Text = "Supprimer les Solides"
        '
        'OptSolide
        '
        Me.OptSolide.BackColor = System.Drawing.Color.Transparent
        Me.OptSolide.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptSolide.Location = New System.Drawing.Point(30, 62)
        Me.OptSolide.Name = "OptSolide"
        Me.OptSolide.Size = New System.Drawing.Size(245, 18)
        Me.OptSolide.TabIndex = 2
        Me.OptSolide.Text = "Traiter les types SOLID"
        UltraToolTipInfo20.ToolTipTextFormatted = resources.GetString("UltraToolTipInfo7.ToolTipTextFormatted")
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptSolide, UltraToolTipInfo20)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(358, 596)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(108, 32)
        Me.BtnAppliquer.TabIndex = 4
        Me.BtnAppliquer.Text = "A&ppliquer"
        UltraToolTipInfo21.ToolTipText = "Appliquer les valeurs"
        UltraToolTipInfo21.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo21)
        '
        'GrpHatchSOLID
        '
        Appearance1100.BackColor = System.Drawing.Color.Transparent
        Me.GrpHatchSOLID.ContentAreaAppearance = Appearance1100
        Me.GrpHatchSOLID.Controls.Add(Me.OptHatchSolidInBlock)
        Me.GrpHatchSOLID.Controls.Add(Me.OptHatchSolidInDoc)
        Me.GrpHatchSOLID.Controls.Add(Me.OptHatchSolid)
        Appearance1400.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance1400.BackColor2 = System.Drawing.Color.IndianRed
        Appearance1400.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpHatchSOLID.HeaderAppearance = Appearance1400
        Me.GrpHatchSOLID.Location = New System.Drawing.Point(297, 317)
        Me.GrpHatchSOLID.Name = "GrpHatchSOLID"
        Me.GrpHatchSOLID.Size = New System.Drawing.Size(284, 103)
        Me.GrpHatchSOLID.TabIndex = 11
        Me.GrpHatchSOLID.Text = "Options Hachures de type ""SOLID"""
        Me.GrpHatchSOLID.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptHatchSolidInBlock
        '
        Me.OptHatchSolidInBlock.BackColor = System.Drawing.Color.Transparent
        Me.OptHatchSolidInBlock.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptHatchSolidInBlock.Location = New System.Drawing.Point(30, 62)
        Me.OptHatchSolidInBlock.Name = "OptHatchSolidInBlock"
        Me.OptHatchSolidInBlock.Size = New System.Drawing.Size(246, 18)
        Me.OptHatchSolidInBlock.TabIndex = 2
        Me.OptHatchSolidInBlock.Text = "dans les définitions de blocs"
        UltraToolTipInfo22.ToolTipTextFormatted = "Supprime les <span style=""font-weight:bold;"">Hachures </span>de type <span style=""" &
            "font-weight:bold;"">SOLID <span style=""font-weight:normal;"">dans les définitions de" &
            " bloc</span></span>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptHatchSolidInBlock, UltraToolTipInfo22)
        '
        'OptHatchSolidInDoc
        '
        Me.OptHatchSolidInDoc.BackColor = System.Drawing.Color.Transparent
        Me.OptHatchSolidInDoc.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptHatchSolidInDoc.Location = New System.Drawing.Point(30, 42)
        Me.OptHatchSolidInDoc.Name = "OptHatchSolidInDoc"
        Me.OptHatchSolidInDoc.Size = New System.Drawing.Size(246, 18)
        Me.OptHatchSolidInDoc.TabIndex = 1
        Me.OptHatchSolidInDoc.Text = "dans le dessin"
        UltraToolTipInfo23.ToolTipTextFormatted = "Supprime les <span style=""font-weight:bold;"">Hachures </span>de type <span style=""" &
            "font-weight:bold;"">SOLID <span style=""font-weight:normal;"">dans le dessin</span><" &
            "/span><br/>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptHatchSolidInDoc, UltraToolTipInfo23)
        '
        'OptHatchSolid
        '
        Me.OptHatchSolid.BackColor = System.Drawing.Color.Transparent
        Me.OptHatchSolid.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptHatchSolid.Location = New System.Drawing.Point(8, 22)
        Me.OptHatchSolid.Name = "OptHatchSolid"
        Me.OptHatchSolid.Size = New System.Drawing.Size(270, 18)
        Me.OptHatchSolid.TabIndex = 0
        Me.OptHatchSolid.Text = "Supprimer les Hachures du Type ""SOLID"""
        UltraToolTipInfo24.ToolTipTextFormatted = resources.GetString("UltraToolTipInfo10.ToolTipTextFormatted")
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptHatchSolid, UltraToolTipInfo24)
        '
        'OptNodal
        '
        Me.OptNodal.BackColor = System.Drawing.Color.Transparent
        Me.OptNodal.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptNodal.Location = New System.Drawing.Point(30, 82)
        Me.OptNodal.Name = "OptNodal"
        Me.OptNodal.Size = New System.Drawing.Size(221, 18)
        Me.OptNodal.TabIndex = 3
        Me.OptNodal.Text = "Supprimer les points Nodaux"
        UltraToolTipInfo25.ToolTipText = "Supprime les points Nodaux dans le dessin"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptNodal, UltraToolTipInfo25)
        '
        'GrpDrawing
        '
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Me.GrpDrawing.ContentAreaAppearance = Appearance13
        Me.GrpDrawing.Controls.Add(Me.OptWipeOut)
        Me.GrpDrawing.Controls.Add(Me.OptNodal)
        Me.GrpDrawing.Controls.Add(Me.OptHatch)
        Me.GrpDrawing.Controls.Add(Me.OptSolide)
        Me.GrpDrawing.Controls.Add(Me.OptEntities)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.GrpDrawing.HeaderAppearance = Appearance14
        Me.GrpDrawing.Location = New System.Drawing.Point(296, 67)
        Me.GrpDrawing.Name = "GrpDrawing"
        Me.GrpDrawing.Size = New System.Drawing.Size(284, 135)
        Me.GrpDrawing.TabIndex = 7
        Me.GrpDrawing.Text = "Options dans le dessin"
        Me.GrpDrawing.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'OptWipeOut
        '
        Me.OptWipeOut.BackColor = System.Drawing.Color.Transparent
        Me.OptWipeOut.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptWipeOut.Location = New System.Drawing.Point(30, 102)
        Me.OptWipeOut.Name = "OptWipeOut"
        Me.OptWipeOut.Size = New System.Drawing.Size(221, 18)
        Me.OptWipeOut.TabIndex = 4
        Me.OptWipeOut.Text = "Supprimer les images raster (Nettoyer)"
        UltraToolTipInfo26.ToolTipText = "Supprime les images raster (Nettoyer) dans le dessin"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptWipeOut, UltraToolTipInfo26)
        '
        'BtnDefaut
        '
        Me.BtnDefaut.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnDefaut.Location = New System.Drawing.Point(120, 596)
        Me.BtnDefaut.Name = "BtnDefaut"
        Me.BtnDefaut.Size = New System.Drawing.Size(108, 32)
        Me.BtnDefaut.TabIndex = 2
        Me.BtnDefaut.Text = "&Défaut"
        UltraToolTipInfo27.ToolTipText = "Valeurs par défaut"
        UltraToolTipInfo27.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnDefaut, UltraToolTipInfo27)
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'BtnLoadDwgTest
        '
        Me.BtnLoadDwgTest.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2007CommandButton
        Me.BtnLoadDwgTest.Location = New System.Drawing.Point(234, 596)
        Me.BtnLoadDwgTest.Name = "BtnLoadDwgTest"
        Me.BtnLoadDwgTest.Size = New System.Drawing.Size(108, 32)
        Me.BtnLoadDwgTest.TabIndex = 3
        Me.BtnLoadDwgTest.Text = "&Example"
        UltraToolTipInfo28.ToolTipText = "Ouvrir le dwg Test de cette fonction..."
        UltraToolTipInfo28.ToolTipTitle = "Action :"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnLoadDwgTest, UltraToolTipInfo28)
        '
        'OptCtrlZposition
        '
        Me.OptCtrlZposition.BackColor = System.Drawing.Color.Transparent
        Me.OptCtrlZposition.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptCtrlZposition.Location = New System.Drawing.Point(297, 90)
        Me.OptCtrlZposition.Name = "OptCtrlZposition"
        Me.OptCtrlZposition.Size = New System.Drawing.Size(162, 18)
        Me.OptCtrlZposition.TabIndex = 7
        Me.OptCtrlZposition.Text = "Contrôle Z position"
        UltraToolTipInfo29.ToolTipTextFormatted = "Déplacer toutes les entités du dessin et des blocs sur le niveau <span style=""fon" &
            "t-weight:bold;"">Z=0</span><br/><br/>Voir aussi pour convertir les objets 3D en 2D la C" &
            "ommande : FLATTEN<br/>"
        Me.UltraToolTipManager.SetUltraToolTip(Me.OptCtrlZposition, UltraToolTipInfo29)
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(468, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 18)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "(Nouveau)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CFAcDwgCleaner
        '
        Me.AcceptButton = Me.BtnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.BtnAnnuler
        Me.ClientSize = New System.Drawing.Size(587, 634)
        Me.Controls.Add(Me.BtnLoadDwgTest)
        Me.Controls.Add(Me.BtnDefaut)
        Me.Controls.Add(Me.GrpDrawing)
        Me.Controls.Add(Me.GrpHatchSOLID)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.GrpSolide)
        Me.Controls.Add(Me.GrpHatch)
        Me.Controls.Add(Me.GrpOptEntities)
        Me.Controls.Add(Me.GrpSelection)
        Me.Controls.Add(Me.GrpDocument)
        Me.Controls.Add(Me.GrpLayers)
        Me.Controls.Add(Me.GrpOptBlocks)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFAcDwgCleaner"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nettoyer le document"
        CType(Me.GrpOptBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptBlocks.ResumeLayout(False)
        CType(Me.OptWipeOutBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptNodalBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSolideBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptHatchBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRefBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpLayers.ResumeLayout(False)
        CType(Me.OptSaveLayersState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptLayerColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDocument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDocument.ResumeLayout(False)
        CType(Me.OptPurgeAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptDimStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSelection.ResumeLayout(False)
        Me.GrpSelection.PerformLayout()
        CType(Me.LstProfil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptAlls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptEntities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptEntities.ResumeLayout(False)
        CType(Me.OptMaillage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Opt3DSolide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptTextStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptColorByLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptPolylignes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptEntities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpHatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpHatch.ResumeLayout(False)
        Me.GrpHatch.PerformLayout()
        CType(Me.LstLayerHatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSetHatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptHatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpSolide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSolide.ResumeLayout(False)
        Me.GrpSolide.PerformLayout()
        CType(Me.LstLayerSolide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSetSolide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptSolide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpHatchSOLID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpHatchSOLID.ResumeLayout(False)
        CType(Me.OptHatchSolidInBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptHatchSolidInDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptHatchSolid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptNodal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpDrawing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDrawing.ResumeLayout(False)
        CType(Me.OptWipeOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCtrlZposition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnAnnuler As Infragistics.Win.Misc.UltraButton
    Friend WithEvents BtnOk As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpOptBlocks As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptRefBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpLayers As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptLayerColor As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblColor As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents DlgColorIndex As System.Windows.Forms.Panel
    Friend WithEvents GrpDocument As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptPurgeAll As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptDimStyle As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpSelection As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptAlls As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnSelect As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LblSelection As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents GrpOptEntities As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptEntities As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptPolylignes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptLineWidth As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptSaveLayersState As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpHatch As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptHatch As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptSetHatch As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents LstLayerHatch As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptHatchBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpSolide As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LstLayerSolide As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptSetSolide As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents OptSolide As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptSolideBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnAppliquer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GrpHatchSOLID As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents OptHatchSolid As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptHatchSolidInBlock As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptHatchSolidInDoc As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptNodalBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptNodal As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GrpDrawing As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents BtnDefaut As Infragistics.Win.Misc.UltraButton
    Friend WithEvents LstProfil As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents OptColorByLayer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptMaillage As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents OptWipeOut As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OptWipeOutBlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LblNouveau As Label
    Friend WithEvents OptTextStyle As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label1 As Label
    Friend WithEvents OptCtrlZposition As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BtnLoadDwgTest As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Opt3DSolide As Infragistics.Win.UltraWinEditors.UltraCheckEditor
End Class
