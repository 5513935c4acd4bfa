Partial Class CFAcLayersConverter
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFAcLayersConverter))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Modifier le nom du Modèle", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Clickez ici pour obtenir les informations sur la base donnée", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyConvertModelToLyConvert", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Supprimer le Modèle", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("CadNorm_LyConvert_Model", -1)
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LyConvertModelToLyConvert")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LyConvertModelToLyConvert", 0)
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModelName")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ItemUse")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Nouveau Modèle", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sauvegarder", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer les options", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("CadNorm_Alias", -1)
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Categorie")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerNamePrefix")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CeColorIndex")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeAliasToAlias")
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("GroupeAliasToAlias", 0)
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeName")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("CadNorm_Alias", -1)
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Categorie")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerName")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerNamePrefix")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cLayerName")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CeColorIndex")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CadNorm")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ColorIndex")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Freeze")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Lock")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LayerOn")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineType")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LineWeight")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeAliasToAlias")
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("GroupeAliasToAlias", 0)
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupeName")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AliasName")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Owner")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotDelete")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DoNotModify")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Create")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Modified")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("BtnTypeLine")
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem12 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem13 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem14 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem15 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem16 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem17 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem18 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem19 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem20 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem21 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem22 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem23 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem24 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem25 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem26 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem27 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim StatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance125 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance126 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim StatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance127 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Appliquer la convertion de calques", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Annuler", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Fermer", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.BdnLayers = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BdsModelToListLayers = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsModel = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_AcLyConvert = New TelreNex.DsAcLyConvert()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BdnMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnUpdateItem = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnImportLayersItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnClearLayersItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnMapLayersItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnDuplicateLayersItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnCancelUpdateItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnFindReplaceItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnClearFilterItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnAffichage = New System.Windows.Forms.ToolStripSplitButton()
        Me.BdnDisplayReduced = New System.Windows.Forms.ToolStripMenuItem()
        Me.BdnSaveFileItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnOpenFileItem = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnRefreshItem = New System.Windows.Forms.ToolStripButton()
        Me.BtnEditModel = New Infragistics.Win.Misc.UltraButton()
        Me.LblListModel = New Infragistics.Win.Misc.UltraButton()
        Me.GridLayers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ContextMenuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxChangeColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxChangeLineType = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxChangeLineWeigth = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelInverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxFindReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnDeleteModel = New Infragistics.Win.Misc.UltraButton()
        Me.CbModel = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.BtnAddModel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnUpdateModel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpDiversOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkInclude_0 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.BtnSetOptions = New Infragistics.Win.Misc.UltraButton()
        Me.CkMajLayers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CkPugeLayers = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.DropDownAlias = New Infragistics.Win.UltraWinGrid.UltraDropDown()
        Me.Ds_AcCadNorm = New TelreNex.DsAcCadNorm()
        Me.CbAlias = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.CbAliasName = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbItemUse = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CbLayers = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.TypeLineEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.CbLineWeight = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ACIColorList = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CheckLocked = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckFreeze = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CheckActive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GrpFileXmlData = New Infragistics.Win.Misc.UltraGroupBox()
        Me.ChpFileXmlData = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblFileXmlData = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnFileXmlData = New Infragistics.Win.Misc.UltraButton()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.BtnAppliquer = New Infragistics.Win.Misc.UltraButton()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOk = New Infragistics.Win.Misc.UltraButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.DaLayers = New TelreNex.DsAcLyConvertTableAdapters.CadNorm_LyConvertTableAdapter()
        Me.DaModel = New TelreNex.DsAcLyConvertTableAdapters.CadNorm_LyConvert_ModelTableAdapter()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.BdnLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnLayers.SuspendLayout()
        CType(Me.BdsModelToListLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcLyConvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrid.SuspendLayout()
        CType(Me.CbModel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpDiversOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDiversOptions.SuspendLayout()
        CType(Me.CkInclude_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkMajLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkPugeLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DropDownAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_AcCadNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAlias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbAliasName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbItemUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeLineEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ACIColorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpFileXmlData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpFileXmlData.SuspendLayout()
        CType(Me.ChpFileXmlData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.BdnLayers)
        Me.UltraTabPageControl3.Controls.Add(Me.BtnEditModel)
        Me.UltraTabPageControl3.Controls.Add(Me.LblListModel)
        Me.UltraTabPageControl3.Controls.Add(Me.GridLayers)
        Me.UltraTabPageControl3.Controls.Add(Me.BtnDeleteModel)
        Me.UltraTabPageControl3.Controls.Add(Me.CbModel)
        Me.UltraTabPageControl3.Controls.Add(Me.BtnAddModel)
        Me.UltraTabPageControl3.Controls.Add(Me.BtnUpdateModel)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(682, 369)
        '
        'BdnLayers
        '
        Me.BdnLayers.AddNewItem = Nothing
        Me.BdnLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BdnLayers.AutoSize = False
        Me.BdnLayers.BindingSource = Me.BdsModelToListLayers
        Me.BdnLayers.CountItem = Me.BindingNavigatorCountItem
        Me.BdnLayers.DeleteItem = Nothing
        Me.BdnLayers.Dock = System.Windows.Forms.DockStyle.None
        Me.BdnLayers.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BdnLayers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnMoveFirstItem, Me.BdnMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BdnMoveNextItem, Me.BdnMoveLastItem, Me.BindingNavigatorSeparator2, Me.BdnAddNewItem, Me.BdnDeleteItem, Me.BdnUpdateItem, Me.toolStripSeparator, Me.BdnImportLayersItem, Me.BdnClearLayersItem, Me.BdnMapLayersItem, Me.BdnDuplicateLayersItem, Me.ToolStripSeparator2, Me.BdnCancelUpdateItem, Me.BdnFindReplaceItem, Me.BdnClearFilterItem, Me.ToolStripSeparator3, Me.BdnAffichage, Me.BdnSaveFileItem, Me.BdnOpenFileItem, Me.toolStripSeparator1, Me.BdnRefreshItem})
        Me.BdnLayers.Location = New System.Drawing.Point(3, 57)
        Me.BdnLayers.MoveFirstItem = Me.BdnMoveFirstItem
        Me.BdnLayers.MoveLastItem = Me.BdnMoveLastItem
        Me.BdnLayers.MoveNextItem = Me.BdnMoveNextItem
        Me.BdnLayers.MovePreviousItem = Me.BdnMovePreviousItem
        Me.BdnLayers.Name = "BdnLayers"
        Me.BdnLayers.PositionItem = Me.BindingNavigatorPositionItem
        Me.BdnLayers.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.BdnLayers.Size = New System.Drawing.Size(675, 25)
        Me.BdnLayers.TabIndex = 17
        Me.BdnLayers.Text = "BindingNavigator"
        '
        'BdsModelToListLayers
        '
        Me.BdsModelToListLayers.DataMember = "LyConvertModelToLyConvert"
        Me.BdsModelToListLayers.DataSource = Me.BdsModel
        '
        'BdsModel
        '
        Me.BdsModel.DataMember = "CadNorm_LyConvert_Model"
        Me.BdsModel.DataSource = Me.Ds_AcLyConvert
        '
        'Ds_AcLyConvert
        '
        Me.Ds_AcLyConvert.DataSetName = "DsAcLyConvert"
        Me.Ds_AcLyConvert.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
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
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Position actuelle"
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
        'BdnAddNewItem
        '
        Me.BdnAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnAddNewItem.Image = My.Resources.Resources.NewModel
        Me.BdnAddNewItem.Name = "BdnAddNewItem"
        Me.BdnAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BdnAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnAddNewItem.Text = "Ajouter nouveau"
        Me.BdnAddNewItem.ToolTipText = "Nouveau"
        '
        'BdnDeleteItem
        '
        Me.BdnDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnDeleteItem.Image = My.Resources.Resources.Delete
        Me.BdnDeleteItem.Name = "BdnDeleteItem"
        Me.BdnDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BdnDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnDeleteItem.Text = "Supprimer"
        '
        'BdnUpdateItem
        '
        Me.BdnUpdateItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnUpdateItem.Enabled = False
        Me.BdnUpdateItem.Image = My.Resources.Resources.Save
        Me.BdnUpdateItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnUpdateItem.Name = "BdnUpdateItem"
        Me.BdnUpdateItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnUpdateItem.Text = "Update"
        Me.BdnUpdateItem.ToolTipText = "Sauvegarder"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BdnImportLayersItem
        '
        Me.BdnImportLayersItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnImportLayersItem.Image = My.Resources.Resources.ImportLayers
        Me.BdnImportLayersItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnImportLayersItem.Name = "BdnImportLayersItem"
        Me.BdnImportLayersItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnImportLayersItem.Text = "Import"
        Me.BdnImportLayersItem.ToolTipText = "Importer des calques du dessin"
        '
        'BdnClearLayersItem
        '
        Me.BdnClearLayersItem.Image = CType(resources.GetObject("BdnClearLayersItem.Image"), System.Drawing.Image)
        Me.BdnClearLayersItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnClearLayersItem.Name = "BdnClearLayersItem"
        Me.BdnClearLayersItem.Size = New System.Drawing.Size(54, 22)
        Me.BdnClearLayersItem.Text = "Vider"
        Me.BdnClearLayersItem.ToolTipText = "Vider la liste"
        '
        'BdnMapLayersItem
        '
        Me.BdnMapLayersItem.Image = My.Resources.Resources.MapLayers
        Me.BdnMapLayersItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnMapLayersItem.Name = "BdnMapLayersItem"
        Me.BdnMapLayersItem.Size = New System.Drawing.Size(74, 22)
        Me.BdnMapLayersItem.Text = " Mapper "
        Me.BdnMapLayersItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BdnMapLayersItem.ToolTipText = "Mapper les calques à convertir"
        '
        'BdnDuplicateLayersItem
        '
        Me.BdnDuplicateLayersItem.Image = CType(resources.GetObject("BdnDuplicateLayersItem.Image"), System.Drawing.Image)
        Me.BdnDuplicateLayersItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnDuplicateLayersItem.Name = "BdnDuplicateLayersItem"
        Me.BdnDuplicateLayersItem.Size = New System.Drawing.Size(85, 22)
        Me.BdnDuplicateLayersItem.Text = " Dupliquer "
        Me.BdnDuplicateLayersItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BdnDuplicateLayersItem.ToolTipText = "Dupliquer / Enregistrer le Modèle courant dans un nouveau Modèle"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnCancelUpdateItem
        '
        Me.BdnCancelUpdateItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnCancelUpdateItem.Enabled = False
        Me.BdnCancelUpdateItem.Image = CType(resources.GetObject("BdnCancelUpdateItem.Image"), System.Drawing.Image)
        Me.BdnCancelUpdateItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnCancelUpdateItem.Name = "BdnCancelUpdateItem"
        Me.BdnCancelUpdateItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnCancelUpdateItem.Text = "Annuler"
        Me.BdnCancelUpdateItem.ToolTipText = "Annuler"
        '
        'BdnFindReplaceItem
        '
        Me.BdnFindReplaceItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnFindReplaceItem.Image = My.Resources.Resources.FindReplace
        Me.BdnFindReplaceItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnFindReplaceItem.Name = "BdnFindReplaceItem"
        Me.BdnFindReplaceItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnFindReplaceItem.Text = "Rechercher/Remplacer"
        Me.BdnFindReplaceItem.ToolTipText = "Rechercher --> remplacer"
        '
        'BdnClearFilterItem
        '
        Me.BdnClearFilterItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnClearFilterItem.Image = My.Resources.Resources.ClearFilter
        Me.BdnClearFilterItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnClearFilterItem.Name = "BdnClearFilterItem"
        Me.BdnClearFilterItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnClearFilterItem.Text = "ClearFilter"
        Me.BdnClearFilterItem.ToolTipText = "Supprimer tous les filtres"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BdnAffichage
        '
        Me.BdnAffichage.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BdnAffichage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BdnAffichage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnDisplayReduced})
        Me.BdnAffichage.Image = CType(resources.GetObject("BdnAffichage.Image"), System.Drawing.Image)
        Me.BdnAffichage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnAffichage.Name = "BdnAffichage"
        Me.BdnAffichage.Size = New System.Drawing.Size(74, 19)
        Me.BdnAffichage.Text = "Affichage"
        Me.BdnAffichage.ToolTipText = "Affichage des colonnes"
        '
        'BdnDisplayReduced
        '
        Me.BdnDisplayReduced.CheckOnClick = True
        Me.BdnDisplayReduced.Name = "BdnDisplayReduced"
        Me.BdnDisplayReduced.Size = New System.Drawing.Size(108, 22)
        Me.BdnDisplayReduced.Text = "Réduit"
        Me.BdnDisplayReduced.ToolTipText = "Réduire l'affichage des colonnes"
        '
        'BdnSaveFileItem
        '
        Me.BdnSaveFileItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveFileItem.Image = My.Resources.Resources.SaveOnFile
        Me.BdnSaveFileItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BdnSaveFileItem.Name = "BdnSaveFileItem"
        Me.BdnSaveFileItem.Size = New System.Drawing.Size(23, 20)
        Me.BdnSaveFileItem.Text = "&Enregistrer"
        Me.BdnSaveFileItem.ToolTipText = "Enregistrer dans un fichier"
        '
        'BdnOpenFileItem
        '
        Me.BdnOpenFileItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnOpenFileItem.Image = CType(resources.GetObject("BdnOpenFileItem.Image"), System.Drawing.Image)
        Me.BdnOpenFileItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnOpenFileItem.Name = "BdnOpenFileItem"
        Me.BdnOpenFileItem.Size = New System.Drawing.Size(23, 20)
        Me.BdnOpenFileItem.Text = "&Ouvrir"
        Me.BdnOpenFileItem.ToolTipText = "Importe des élements à partir d'un Fichier"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BdnRefreshItem
        '
        Me.BdnRefreshItem.Image = My.Resources.Resources.Refresh
        Me.BdnRefreshItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnRefreshItem.Name = "BdnRefreshItem"
        Me.BdnRefreshItem.Size = New System.Drawing.Size(75, 20)
        Me.BdnRefreshItem.Text = "Actualise"
        Me.BdnRefreshItem.ToolTipText = "Actualise la liste"
        '
        'BtnEditModel
        '
        Me.BtnEditModel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        Me.BtnEditModel.Appearance = Appearance1
        Me.BtnEditModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnEditModel.Location = New System.Drawing.Point(566, 5)
        Me.BtnEditModel.Name = "BtnEditModel"
        Me.BtnEditModel.Size = New System.Drawing.Size(28, 24)
        Me.BtnEditModel.TabIndex = 2
        Me.BtnEditModel.TabStop = False
        UltraToolTipInfo1.ToolTipText = "Modifier le nom du Modèle"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnEditModel, UltraToolTipInfo1)
        '
        'LblListModel
        '
        Me.LblListModel.AcceptsFocus = False
        Me.LblListModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.Image = resources.GetObject("Appearance56.Image")
        Appearance56.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance56.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.LblListModel.Appearance = Appearance56
        Me.LblListModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.LblListModel.Location = New System.Drawing.Point(3, 5)
        Me.LblListModel.Name = "LblListModel"
        Me.LblListModel.ShowFocusRect = False
        Me.LblListModel.Size = New System.Drawing.Size(557, 23)
        Me.LblListModel.TabIndex = 1
        Me.LblListModel.Text = "Liste des Modèles"
        UltraToolTipInfo2.ToolTipText = "Clickez ici pour obtenir les informations sur la base donnée"
        Me.UltraToolTipManager.SetUltraToolTip(Me.LblListModel, UltraToolTipInfo2)
        '
        'GridLayers
        '
        Me.GridLayers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLayers.ContextMenuStrip = Me.ContextMenuGrid
        Me.GridLayers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GridLayers.DataSource = Me.BdsModelToListLayers
        Appearance57.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance57.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridLayers.DisplayLayout.Appearance = Appearance57
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.MinWidth = 200
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn5.Header.VisiblePosition = 6
        UltraGridColumn6.Header.VisiblePosition = 7
        UltraGridColumn7.Header.VisiblePosition = 8
        UltraGridColumn8.Header.VisiblePosition = 9
        UltraGridColumn9.Header.VisiblePosition = 10
        UltraGridColumn10.Header.VisiblePosition = 11
        UltraGridColumn11.Header.VisiblePosition = 18
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn13.Header.VisiblePosition = 13
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn16.Header.VisiblePosition = 16
        UltraGridColumn17.Header.VisiblePosition = 17
        UltraGridColumn18.Header.VisiblePosition = 2
        UltraGridColumn19.Header.VisiblePosition = 4
        UltraGridColumn19.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDown
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19})
        Me.GridLayers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridLayers.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance51.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance51.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance51.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.GridLayers.DisplayLayout.CaptionAppearance = Appearance51
        Me.GridLayers.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridLayers.DisplayLayout.InterBandSpacing = 10
        Appearance52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance52.ForeColor = System.Drawing.Color.Red
        Me.GridLayers.DisplayLayout.Override.ActiveRowAppearance = Appearance52
        Me.GridLayers.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridLayers.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridLayers.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Appearance53.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GridLayers.DisplayLayout.Override.EditCellAppearance = Appearance53
        Me.GridLayers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.GridLayers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance58.ForeColor = System.Drawing.Color.Black
        Me.GridLayers.DisplayLayout.Override.RowSelectorAppearance = Appearance58
        Me.GridLayers.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridLayers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridLayers.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.GridLayers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance59.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance59.ForeColor = System.Drawing.Color.White
        Me.GridLayers.DisplayLayout.Override.SelectedRowAppearance = Appearance59
        Me.GridLayers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridLayers.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridLayers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLayers.Location = New System.Drawing.Point(3, 85)
        Me.GridLayers.Name = "GridLayers"
        Me.GridLayers.Size = New System.Drawing.Size(675, 281)
        Me.GridLayers.TabIndex = 6
        Me.GridLayers.Text = "Liste des noms de Calques à convertir"
        '
        'ContextMenuGrid
        '
        Me.ContextMenuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.CtxSep0, Me.CtxNew, Me.CtxDel, Me.ToolStripSeparator4, Me.CtxChangeColor, Me.CtxChangeLineType, Me.CtxChangeLineWeigth, Me.ToolStripSeparator6, Me.CtxSelAll, Me.CtxSelNone, Me.CtxSelInverse, Me.ToolStripSeparator5, Me.CtxFindReplace})
        Me.ContextMenuGrid.Name = "MnuStripCommun"
        Me.ContextMenuGrid.Size = New System.Drawing.Size(219, 248)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(218, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'CtxSep0
        '
        Me.CtxSep0.Name = "CtxSep0"
        Me.CtxSep0.Size = New System.Drawing.Size(215, 6)
        '
        'CtxNew
        '
        Me.CtxNew.Image = CType(resources.GetObject("CtxNew.Image"), System.Drawing.Image)
        Me.CtxNew.Name = "CtxNew"
        Me.CtxNew.Size = New System.Drawing.Size(218, 22)
        Me.CtxNew.Text = "Nouveau"
        '
        'CtxDel
        '
        Me.CtxDel.Image = CType(resources.GetObject("CtxDel.Image"), System.Drawing.Image)
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Size = New System.Drawing.Size(218, 22)
        Me.CtxDel.Text = "Supprimer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(215, 6)
        '
        'CtxChangeColor
        '
        Me.CtxChangeColor.Image = CType(resources.GetObject("CtxChangeColor.Image"), System.Drawing.Image)
        Me.CtxChangeColor.Name = "CtxChangeColor"
        Me.CtxChangeColor.Size = New System.Drawing.Size(218, 22)
        Me.CtxChangeColor.Text = "Change la couleur"
        '
        'CtxChangeLineType
        '
        Me.CtxChangeLineType.Image = My.Resources.Resources.TypeLine_16
        Me.CtxChangeLineType.Name = "CtxChangeLineType"
        Me.CtxChangeLineType.Size = New System.Drawing.Size(218, 22)
        Me.CtxChangeLineType.Text = "Change Type de ligne"
        '
        'CtxChangeLineWeigth
        '
        Me.CtxChangeLineWeigth.Image = My.Resources.Resources.LineWeigth
        Me.CtxChangeLineWeigth.Name = "CtxChangeLineWeigth"
        Me.CtxChangeLineWeigth.Size = New System.Drawing.Size(218, 22)
        Me.CtxChangeLineWeigth.Text = "Change l'épaisseur de ligne"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(215, 6)
        '
        'CtxSelAll
        '
        Me.CtxSelAll.Image = CType(resources.GetObject("CtxSelAll.Image"), System.Drawing.Image)
        Me.CtxSelAll.Name = "CtxSelAll"
        Me.CtxSelAll.Size = New System.Drawing.Size(218, 22)
        Me.CtxSelAll.Text = "Sélectionner Tout"
        '
        'CtxSelNone
        '
        Me.CtxSelNone.Image = CType(resources.GetObject("CtxSelNone.Image"), System.Drawing.Image)
        Me.CtxSelNone.Name = "CtxSelNone"
        Me.CtxSelNone.Size = New System.Drawing.Size(218, 22)
        Me.CtxSelNone.Text = "Aucune Sélection"
        '
        'CtxSelInverse
        '
        Me.CtxSelInverse.Image = CType(resources.GetObject("CtxSelInverse.Image"), System.Drawing.Image)
        Me.CtxSelInverse.Name = "CtxSelInverse"
        Me.CtxSelInverse.Size = New System.Drawing.Size(218, 22)
        Me.CtxSelInverse.Text = "Sélection Inverse"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(215, 6)
        '
        'CtxFindReplace
        '
        Me.CtxFindReplace.Image = CType(resources.GetObject("CtxFindReplace.Image"), System.Drawing.Image)
        Me.CtxFindReplace.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CtxFindReplace.Name = "CtxFindReplace"
        Me.CtxFindReplace.Size = New System.Drawing.Size(218, 22)
        Me.CtxFindReplace.Text = "Rechercher/Remplacer"
        Me.CtxFindReplace.ToolTipText = "Rechercher et remplacer les Noms de Caques"
        '
        'BtnDeleteModel
        '
        Me.BtnDeleteModel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance60.Image = resources.GetObject("Appearance63.Image")
        Me.BtnDeleteModel.Appearance = Appearance60
        Me.BtnDeleteModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnDeleteModel.Location = New System.Drawing.Point(594, 5)
        Me.BtnDeleteModel.Name = "BtnDeleteModel"
        Me.BtnDeleteModel.Size = New System.Drawing.Size(28, 24)
        Me.BtnDeleteModel.TabIndex = 3
        Me.BtnDeleteModel.TabStop = False
        UltraToolTipInfo3.ToolTipText = "Supprimer le Modèle"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnDeleteModel, UltraToolTipInfo3)
        '
        'CbModel
        '
        Me.CbModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbModel.Appearance = Appearance62
        Me.CbModel.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.None
        Me.CbModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CbModel.DataSource = Me.BdsModel
        Me.CbModel.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridBand2.ColHeadersVisible = False
        UltraGridColumn20.Header.VisiblePosition = 0
        UltraGridColumn21.Header.VisiblePosition = 1
        UltraGridColumn22.Header.VisiblePosition = 2
        UltraGridColumn22.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 3
        UltraGridColumn23.Hidden = True
        UltraGridColumn24.Header.VisiblePosition = 4
        UltraGridColumn24.Hidden = True
        UltraGridColumn25.Header.VisiblePosition = 5
        UltraGridColumn25.Hidden = True
        UltraGridColumn26.Header.VisiblePosition = 6
        UltraGridColumn26.Hidden = True
        UltraGridColumn27.Header.VisiblePosition = 7
        UltraGridColumn27.Hidden = True
        UltraGridColumn28.Header.VisiblePosition = 8
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28})
        UltraGridColumn29.Header.VisiblePosition = 0
        UltraGridColumn30.Header.VisiblePosition = 1
        UltraGridColumn31.Header.VisiblePosition = 2
        UltraGridColumn32.Header.VisiblePosition = 3
        UltraGridColumn33.Header.VisiblePosition = 4
        UltraGridColumn34.Header.VisiblePosition = 5
        UltraGridColumn35.Header.VisiblePosition = 6
        UltraGridColumn36.Header.VisiblePosition = 7
        UltraGridColumn37.Header.VisiblePosition = 8
        UltraGridColumn38.Header.VisiblePosition = 9
        UltraGridColumn39.Header.VisiblePosition = 10
        UltraGridColumn40.Header.VisiblePosition = 11
        UltraGridColumn41.Header.VisiblePosition = 12
        UltraGridColumn42.Header.VisiblePosition = 13
        UltraGridColumn43.Header.VisiblePosition = 14
        UltraGridColumn44.Header.VisiblePosition = 15
        UltraGridColumn45.Header.VisiblePosition = 16
        UltraGridColumn46.Header.VisiblePosition = 17
        UltraGridColumn47.Header.VisiblePosition = 18
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47})
        Me.CbModel.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.CbModel.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.CbModel.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.CbModel.DisplayLayout.InterBandSpacing = 10
        Me.CbModel.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Appearance63.BackColor = System.Drawing.Color.Transparent
        Me.CbModel.DisplayLayout.Override.CardAreaAppearance = Appearance63
        Appearance64.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CbModel.DisplayLayout.Override.HeaderAppearance = Appearance64
        Me.CbModel.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbModel.DisplayLayout.Override.RowAlternateAppearance = Appearance66
        Appearance68.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.CbModel.DisplayLayout.Override.RowSelectorAppearance = Appearance68
        Me.CbModel.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Appearance69.ForeColor = System.Drawing.Color.Red
        Me.CbModel.DisplayLayout.Override.SelectedRowAppearance = Appearance69
        Me.CbModel.DisplayLayout.RowConnectorColor = System.Drawing.SystemColors.ControlDarkDark
        Me.CbModel.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dashed
        Me.CbModel.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbModel.DisplayMember = "ModelName"
        Me.CbModel.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbModel.LimitToList = True
        Me.CbModel.Location = New System.Drawing.Point(3, 32)
        Me.CbModel.MaxDropDownItems = 30
        Me.CbModel.Name = "CbModel"
        Me.CbModel.NullText = DEF_LYCONVERT_MODELNAME
        Me.CbModel.Size = New System.Drawing.Size(675, 22)
        Me.CbModel.SyncWithCurrencyManager = True
        Me.CbModel.TabIndex = 0
        Me.CbModel.ValueMember = "ModelName"
        '
        'BtnAddModel
        '
        Me.BtnAddModel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance71.Image = resources.GetObject("Appearance70.Image")
        Me.BtnAddModel.Appearance = Appearance71
        Me.BtnAddModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAddModel.Location = New System.Drawing.Point(622, 5)
        Me.BtnAddModel.Name = "BtnAddModel"
        Me.BtnAddModel.Size = New System.Drawing.Size(28, 24)
        Me.BtnAddModel.TabIndex = 4
        Me.BtnAddModel.TabStop = False
        UltraToolTipInfo4.ToolTipText = "Nouveau Modèle"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAddModel, UltraToolTipInfo4)
        '
        'BtnUpdateModel
        '
        Me.BtnUpdateModel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance72.Image = My.Resources.Resources.Update
        Me.BtnUpdateModel.Appearance = Appearance72
        Me.BtnUpdateModel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnUpdateModel.Enabled = False
        Me.BtnUpdateModel.Location = New System.Drawing.Point(650, 5)
        Me.BtnUpdateModel.Name = "BtnUpdateModel"
        Me.BtnUpdateModel.Size = New System.Drawing.Size(28, 24)
        Me.BtnUpdateModel.TabIndex = 5
        Me.BtnUpdateModel.TabStop = False
        UltraToolTipInfo5.ToolTipText = "Sauvegarder"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnUpdateModel, UltraToolTipInfo5)
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpDiversOptions)
        Me.UltraTabPageControl1.Controls.Add(Me.DropDownAlias)
        Me.UltraTabPageControl1.Controls.Add(Me.CbAlias)
        Me.UltraTabPageControl1.Controls.Add(Me.CbAliasName)
        Me.UltraTabPageControl1.Controls.Add(Me.CbItemUse)
        Me.UltraTabPageControl1.Controls.Add(Me.CbLayers)
        Me.UltraTabPageControl1.Controls.Add(Me.TypeLineEditor)
        Me.UltraTabPageControl1.Controls.Add(Me.CbLineWeight)
        Me.UltraTabPageControl1.Controls.Add(Me.ACIColorList)
        Me.UltraTabPageControl1.Controls.Add(Me.CheckLocked)
        Me.UltraTabPageControl1.Controls.Add(Me.CheckFreeze)
        Me.UltraTabPageControl1.Controls.Add(Me.CheckActive)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpFileXmlData)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(682, 369)
        '
        'GrpDiversOptions
        '
        Me.GrpDiversOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance73.BackColor = System.Drawing.Color.Transparent
        Me.GrpDiversOptions.ContentAreaAppearance = Appearance73
        Me.GrpDiversOptions.Controls.Add(Me.CkInclude_0)
        Me.GrpDiversOptions.Controls.Add(Me.BtnSetOptions)
        Me.GrpDiversOptions.Controls.Add(Me.CkMajLayers)
        Me.GrpDiversOptions.Controls.Add(Me.CkPugeLayers)
        Appearance74.BackColor = System.Drawing.Color.Silver
        Appearance74.BackColor2 = System.Drawing.Color.Gray
        Appearance74.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37Bright
        Me.GrpDiversOptions.HeaderAppearance = Appearance74
        Me.GrpDiversOptions.Location = New System.Drawing.Point(3, 67)
        Me.GrpDiversOptions.Name = "GrpDiversOptions"
        Me.GrpDiversOptions.Size = New System.Drawing.Size(676, 86)
        Me.GrpDiversOptions.TabIndex = 54
        Me.GrpDiversOptions.Text = "Divers"
        Me.GrpDiversOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'CkInclude_0
        '
        Me.CkInclude_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkInclude_0.BackColor = System.Drawing.Color.Transparent
        Me.CkInclude_0.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkInclude_0.Location = New System.Drawing.Point(10, 63)
        Me.CkInclude_0.Name = "CkInclude_0"
        Me.CkInclude_0.Size = New System.Drawing.Size(555, 13)
        Me.CkInclude_0.TabIndex = 4
        Me.CkInclude_0.Text = "Inclure le calque 0"
        '
        'BtnSetOptions
        '
        Me.BtnSetOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSetOptions.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnSetOptions.Location = New System.Drawing.Point(571, 25)
        Me.BtnSetOptions.Name = "BtnSetOptions"
        Me.BtnSetOptions.Size = New System.Drawing.Size(96, 29)
        Me.BtnSetOptions.TabIndex = 3
        Me.BtnSetOptions.Text = "&Appliquer"
        UltraToolTipInfo6.ToolTipText = "Appliquer les options"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnSetOptions, UltraToolTipInfo6)
        '
        'CkMajLayers
        '
        Me.CkMajLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkMajLayers.BackColor = System.Drawing.Color.Transparent
        Me.CkMajLayers.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkMajLayers.Location = New System.Drawing.Point(10, 44)
        Me.CkMajLayers.Name = "CkMajLayers"
        Me.CkMajLayers.Size = New System.Drawing.Size(555, 13)
        Me.StatusBar.SetStatusBarText(Me.CkMajLayers, "Actualiser les couleurs, Types de lignes etc... des calques existants")
        Me.CkMajLayers.TabIndex = 1
        Me.CkMajLayers.Text = "Actualiser les couleurs, Types de lignes etc..."
        '
        'CkPugeLayers
        '
        Me.CkPugeLayers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkPugeLayers.BackColor = System.Drawing.Color.Transparent
        Me.CkPugeLayers.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkPugeLayers.Location = New System.Drawing.Point(10, 25)
        Me.CkPugeLayers.Name = "CkPugeLayers"
        Me.CkPugeLayers.Size = New System.Drawing.Size(555, 13)
        Me.CkPugeLayers.TabIndex = 0
        Me.CkPugeLayers.Text = "Purger les calques"
        '
        'DropDownAlias
        '
        Me.DropDownAlias.DataMember = "CadNorm_Alias"
        Me.DropDownAlias.DataSource = Me.Ds_AcCadNorm
        Appearance75.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance75.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance75.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.DropDownAlias.DisplayLayout.Appearance = Appearance75
        Me.DropDownAlias.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn48.Header.VisiblePosition = 0
        UltraGridColumn49.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn49.Header.VisiblePosition = 1
        UltraGridColumn49.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn50.Header.VisiblePosition = 2
        UltraGridColumn50.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.EditButton
        UltraGridColumn50.Width = 150
        UltraGridColumn51.Header.VisiblePosition = 3
        UltraGridColumn52.Header.VisiblePosition = 19
        UltraGridColumn53.Header.VisiblePosition = 18
        UltraGridColumn54.Header.VisiblePosition = 4
        UltraGridColumn55.Header.VisiblePosition = 11
        UltraGridColumn56.Header.VisiblePosition = 5
        UltraGridColumn57.Header.VisiblePosition = 6
        UltraGridColumn57.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 7
        UltraGridColumn58.Hidden = True
        UltraGridColumn59.Header.VisiblePosition = 8
        UltraGridColumn59.Hidden = True
        UltraGridColumn60.Header.VisiblePosition = 9
        UltraGridColumn60.Hidden = True
        UltraGridColumn61.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn61.Header.VisiblePosition = 10
        UltraGridColumn61.Hidden = True
        UltraGridColumn62.Header.VisiblePosition = 12
        UltraGridColumn62.Hidden = True
        UltraGridColumn63.Header.VisiblePosition = 13
        UltraGridColumn63.Hidden = True
        UltraGridColumn64.Header.VisiblePosition = 14
        UltraGridColumn64.Hidden = True
        UltraGridColumn65.Header.VisiblePosition = 15
        UltraGridColumn65.Hidden = True
        UltraGridColumn66.Header.VisiblePosition = 16
        UltraGridColumn66.Hidden = True
        UltraGridColumn67.Header.VisiblePosition = 17
        UltraGridColumn67.Hidden = True
        UltraGridColumn68.Header.VisiblePosition = 20
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68})
        UltraGridColumn69.Header.VisiblePosition = 0
        UltraGridColumn70.Header.VisiblePosition = 1
        UltraGridColumn71.Header.VisiblePosition = 2
        UltraGridColumn72.Header.VisiblePosition = 3
        UltraGridColumn73.Header.VisiblePosition = 4
        UltraGridColumn74.Header.VisiblePosition = 5
        UltraGridColumn75.Header.VisiblePosition = 6
        UltraGridColumn76.Header.VisiblePosition = 7
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76})
        Me.DropDownAlias.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.DropDownAlias.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.DropDownAlias.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DropDownAlias.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.DropDownAlias.DisplayLayout.InterBandSpacing = 10
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance77.ForeColor = System.Drawing.Color.Red
        Me.DropDownAlias.DisplayLayout.Override.ActiveRowAppearance = Appearance77
        Me.DropDownAlias.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.DropDownAlias.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.DropDownAlias.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.DropDownAlias.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance78.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance78.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DropDownAlias.DisplayLayout.Override.EditCellAppearance = Appearance78
        Me.DropDownAlias.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.DropDownAlias.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance79.ForeColor = System.Drawing.Color.Black
        Me.DropDownAlias.DisplayLayout.Override.RowSelectorAppearance = Appearance79
        Me.DropDownAlias.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.DropDownAlias.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.DropDownAlias.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.DropDownAlias.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance80.ForeColor = System.Drawing.Color.White
        Me.DropDownAlias.DisplayLayout.Override.SelectedRowAppearance = Appearance80
        Me.DropDownAlias.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DropDownAlias.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.DropDownAlias.DisplayMember = "AliasName"
        Me.DropDownAlias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DropDownAlias.Location = New System.Drawing.Point(3, 168)
        Me.DropDownAlias.MaxDropDownItems = 20
        Me.DropDownAlias.Name = "DropDownAlias"
        Me.DropDownAlias.Size = New System.Drawing.Size(557, 109)
        Me.DropDownAlias.TabIndex = 53
        Me.DropDownAlias.Text = "Liste Alias"
        Me.DropDownAlias.ValueMember = "AliasName"
        Me.DropDownAlias.Visible = False
        '
        'Ds_AcCadNorm
        '
        Me.Ds_AcCadNorm.DataSetName = "DsAcCadNorm"
        Me.Ds_AcCadNorm.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CbAlias
        '
        Me.CbAlias.DataMember = "CadNorm_Alias"
        Me.CbAlias.DataSource = Me.Ds_AcCadNorm
        Appearance81.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance81.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance81.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.CbAlias.DisplayLayout.Appearance = Appearance81
        Me.CbAlias.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn77.Header.VisiblePosition = 0
        UltraGridColumn78.Header.VisiblePosition = 1
        UltraGridColumn79.Header.VisiblePosition = 2
        UltraGridColumn80.Header.VisiblePosition = 3
        UltraGridColumn81.Header.VisiblePosition = 4
        UltraGridColumn81.Hidden = True
        UltraGridColumn81.MinWidth = 200
        UltraGridColumn82.Header.VisiblePosition = 5
        UltraGridColumn82.Hidden = True
        UltraGridColumn83.Header.VisiblePosition = 6
        UltraGridColumn83.Hidden = True
        UltraGridColumn84.Header.VisiblePosition = 19
        UltraGridColumn85.Header.VisiblePosition = 7
        UltraGridColumn85.Hidden = True
        UltraGridColumn86.Header.VisiblePosition = 8
        UltraGridColumn86.Hidden = True
        UltraGridColumn87.Header.VisiblePosition = 9
        UltraGridColumn87.Hidden = True
        UltraGridColumn88.Header.VisiblePosition = 10
        UltraGridColumn88.Hidden = True
        UltraGridColumn89.Header.VisiblePosition = 11
        UltraGridColumn89.Hidden = True
        UltraGridColumn90.Header.VisiblePosition = 12
        UltraGridColumn90.Hidden = True
        UltraGridColumn91.Header.VisiblePosition = 16
        UltraGridColumn91.Hidden = True
        UltraGridColumn92.Header.VisiblePosition = 17
        UltraGridColumn92.Hidden = True
        UltraGridColumn93.Header.VisiblePosition = 18
        UltraGridColumn93.Hidden = True
        UltraGridColumn94.Header.VisiblePosition = 13
        UltraGridColumn94.Hidden = True
        UltraGridColumn95.Header.VisiblePosition = 14
        UltraGridColumn95.Hidden = True
        UltraGridColumn96.Header.VisiblePosition = 15
        UltraGridColumn96.Hidden = True
        UltraGridColumn97.Header.VisiblePosition = 20
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97})
        UltraGridBand6.HeaderVisible = True
        UltraGridColumn98.Header.VisiblePosition = 0
        UltraGridColumn99.Header.VisiblePosition = 1
        UltraGridColumn100.Header.VisiblePosition = 2
        UltraGridColumn101.Header.VisiblePosition = 3
        UltraGridColumn102.Header.VisiblePosition = 4
        UltraGridColumn103.Header.VisiblePosition = 5
        UltraGridColumn104.Header.VisiblePosition = 6
        UltraGridColumn105.Header.VisiblePosition = 7
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105})
        Me.CbAlias.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.CbAlias.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance82.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance82.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.CbAlias.DisplayLayout.CaptionAppearance = Appearance82
        Me.CbAlias.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.CbAlias.DisplayLayout.InterBandSpacing = 10
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance83.ForeColor = System.Drawing.Color.Red
        Me.CbAlias.DisplayLayout.Override.ActiveRowAppearance = Appearance83
        Me.CbAlias.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.CbAlias.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.CbAlias.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.CbAlias.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance84.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CbAlias.DisplayLayout.Override.EditCellAppearance = Appearance84
        Me.CbAlias.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbAlias.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance85.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbAlias.DisplayLayout.Override.RowAlternateAppearance = Appearance85
        Appearance86.ForeColor = System.Drawing.Color.Black
        Me.CbAlias.DisplayLayout.Override.RowSelectorAppearance = Appearance86
        Me.CbAlias.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.CbAlias.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.CbAlias.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.CbAlias.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance87.ForeColor = System.Drawing.Color.White
        Me.CbAlias.DisplayLayout.Override.SelectedRowAppearance = Appearance87
        Me.CbAlias.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbAlias.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbAlias.DisplayMember = "AliasName"
        Me.CbAlias.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbAlias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbAlias.Location = New System.Drawing.Point(577, 312)
        Me.CbAlias.MaxDropDownItems = 20
        Me.CbAlias.Name = "CbAlias"
        Me.CbAlias.Size = New System.Drawing.Size(87, 22)
        Me.CbAlias.TabIndex = 24
        Me.CbAlias.ValueMember = "AliasName"
        Me.CbAlias.Visible = False
        '
        'CbAliasName
        '
        Me.CbAliasName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbAliasName.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbAliasName.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.CbAliasName.DataMember = "CadNorm_Alias"
        Me.CbAliasName.DataSource = Me.Ds_AcCadNorm
        Me.CbAliasName.DisplayMember = "AliasName"
        Me.CbAliasName.HideSelection = False
        Me.CbAliasName.Location = New System.Drawing.Point(577, 421)
        Me.CbAliasName.MaxDropDownItems = 30
        Me.CbAliasName.Name = "CbAliasName"
        Me.CbAliasName.Nullable = False
        Me.CbAliasName.NullText = "0"
        Me.CbAliasName.Size = New System.Drawing.Size(87, 21)
        Me.CbAliasName.TabIndex = 23
        Me.CbAliasName.Text = "0"
        Me.CbAliasName.ValueMember = "AliasName"
        Me.CbAliasName.Visible = False
        '
        'CbItemUse
        '
        Me.CbItemUse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbItemUse.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbItemUse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.CbItemUse.HideSelection = False
        ValueListItem1.DataValue = 0
        ValueListItem1.DisplayText = "Nom de Calque"
        ValueListItem2.DataValue = 1
        ValueListItem2.DisplayText = "Alias CadNorm"
        Me.CbItemUse.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2})
        Me.CbItemUse.Location = New System.Drawing.Point(577, 394)
        Me.CbItemUse.MaxDropDownItems = 30
        Me.CbItemUse.Name = "CbItemUse"
        Me.CbItemUse.Nullable = False
        Me.CbItemUse.NullText = "0"
        Me.CbItemUse.Size = New System.Drawing.Size(87, 21)
        Me.CbItemUse.TabIndex = 9
        Me.CbItemUse.Text = "0"
        Me.CbItemUse.Visible = False
        '
        'CbLayers
        '
        Me.CbLayers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbLayers.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.CbLayers.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button
        Me.CbLayers.HideSelection = False
        Me.CbLayers.Location = New System.Drawing.Point(577, 367)
        Me.CbLayers.MaxDropDownItems = 30
        Me.CbLayers.Name = "CbLayers"
        Me.CbLayers.Nullable = False
        Me.CbLayers.NullText = "0"
        Me.CbLayers.Size = New System.Drawing.Size(87, 21)
        Me.CbLayers.TabIndex = 7
        Me.CbLayers.Text = "0"
        Me.CbLayers.Visible = False
        '
        'TypeLineEditor
        '
        Me.TypeLineEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance88.Image = resources.GetObject("Appearance20.Image")
        EditorButton1.Appearance = Appearance88
        EditorButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        EditorButton1.Key = "BtnTypeLine"
        EditorButton1.Text = ""
        Me.TypeLineEditor.ButtonsLeft.Add(EditorButton1)
        Me.TypeLineEditor.Location = New System.Drawing.Point(577, 340)
        Me.TypeLineEditor.Name = "TypeLineEditor"
        Me.TypeLineEditor.Nullable = False
        Me.TypeLineEditor.NullText = "Continuous"
        Me.TypeLineEditor.Size = New System.Drawing.Size(87, 21)
        Me.TypeLineEditor.TabIndex = 6
        Me.TypeLineEditor.Text = "Continious"
        Me.TypeLineEditor.Visible = False
        '
        'CbLineWeight
        '
        Me.CbLineWeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbLineWeight.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.CbLineWeight.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.CbLineWeight.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Appearance89.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance89.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem3.Appearance = Appearance89
        ValueListItem3.DataValue = CType(-3, Short)
        ValueListItem3.DisplayText = " Par_défaut"
        Appearance90.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance90.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem4.Appearance = Appearance90
        ValueListItem4.DataValue = CType(0, Short)
        ValueListItem4.DisplayText = " 0.00mm"
        Appearance91.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance91.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem5.Appearance = Appearance91
        ValueListItem5.DataValue = CType(5, Short)
        ValueListItem5.DisplayText = " 0.05mm"
        Appearance92.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance92.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem6.Appearance = Appearance92
        ValueListItem6.DataValue = CType(9, Short)
        ValueListItem6.DisplayText = " 0.09mm"
        Appearance93.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance93.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem7.Appearance = Appearance93
        ValueListItem7.DataValue = CType(13, Short)
        ValueListItem7.DisplayText = " 0.13mm"
        Appearance94.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance94.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem8.Appearance = Appearance94
        ValueListItem8.DataValue = CType(15, Short)
        ValueListItem8.DisplayText = " 0.15mm"
        Appearance95.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance95.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem9.Appearance = Appearance95
        ValueListItem9.DataValue = CType(18, Short)
        ValueListItem9.DisplayText = " 0.18mm"
        Appearance96.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance96.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem10.Appearance = Appearance96
        ValueListItem10.DataValue = CType(20, Short)
        ValueListItem10.DisplayText = " 0.20mm"
        Appearance97.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance97.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem11.Appearance = Appearance97
        ValueListItem11.DataValue = CType(25, Short)
        ValueListItem11.DisplayText = " 0.25mm"
        Appearance98.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance98.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem12.Appearance = Appearance98
        ValueListItem12.DataValue = CType(30, Short)
        ValueListItem12.DisplayText = " 0.30mm"
        Appearance99.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance99.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem13.Appearance = Appearance99
        ValueListItem13.DataValue = CType(35, Short)
        ValueListItem13.DisplayText = " 0.35mm"
        Appearance100.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance100.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem14.Appearance = Appearance100
        ValueListItem14.DataValue = CType(40, Short)
        ValueListItem14.DisplayText = " 0.40mm"
        Appearance101.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance101.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem15.Appearance = Appearance101
        ValueListItem15.DataValue = CType(50, Short)
        ValueListItem15.DisplayText = " 0.50mm"
        Appearance102.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance102.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem16.Appearance = Appearance102
        ValueListItem16.DataValue = CType(53, Short)
        ValueListItem16.DisplayText = " 0.53mm"
        Appearance103.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance103.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem17.Appearance = Appearance103
        ValueListItem17.DataValue = CType(60, Short)
        ValueListItem17.DisplayText = " 0.60mm"
        Appearance104.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance104.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem18.Appearance = Appearance104
        ValueListItem18.DataValue = CType(70, Short)
        ValueListItem18.DisplayText = " 0.70mm"
        Appearance105.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance105.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem19.Appearance = Appearance105
        ValueListItem19.DataValue = CType(80, Short)
        ValueListItem19.DisplayText = " 0.80mm"
        Appearance106.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance106.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem20.Appearance = Appearance106
        ValueListItem20.DataValue = CType(90, Short)
        ValueListItem20.DisplayText = " 0.90mm"
        Appearance107.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance107.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem21.Appearance = Appearance107
        ValueListItem21.DataValue = CType(100, Short)
        ValueListItem21.DisplayText = " 1.00mm"
        Appearance108.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance108.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem22.Appearance = Appearance108
        ValueListItem22.DataValue = CType(106, Short)
        ValueListItem22.DisplayText = " 1.06mm"
        Appearance109.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance109.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem23.Appearance = Appearance109
        ValueListItem23.DataValue = CType(120, Short)
        ValueListItem23.DisplayText = " 1.20mm"
        Appearance110.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance110.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem24.Appearance = Appearance110
        ValueListItem24.DataValue = CType(140, Short)
        ValueListItem24.DisplayText = " 1.40mm"
        Appearance111.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance111.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem25.Appearance = Appearance111
        ValueListItem25.DataValue = CType(158, Short)
        ValueListItem25.DisplayText = " 1.58mm"
        Appearance112.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance112.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem26.Appearance = Appearance112
        ValueListItem26.DataValue = CType(200, Short)
        ValueListItem26.DisplayText = " 2.00mm"
        Appearance113.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance113.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ValueListItem27.Appearance = Appearance113
        ValueListItem27.DataValue = CType(211, Short)
        ValueListItem27.DisplayText = " 2.11mm"
        Me.CbLineWeight.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6, ValueListItem7, ValueListItem8, ValueListItem9, ValueListItem10, ValueListItem11, ValueListItem12, ValueListItem13, ValueListItem14, ValueListItem15, ValueListItem16, ValueListItem17, ValueListItem18, ValueListItem19, ValueListItem20, ValueListItem21, ValueListItem22, ValueListItem23, ValueListItem24, ValueListItem25, ValueListItem26, ValueListItem27})
        Me.CbLineWeight.LimitToList = True
        Me.CbLineWeight.Location = New System.Drawing.Point(740, 168)
        Me.CbLineWeight.MaxDropDownItems = 20
        Me.CbLineWeight.Name = "CbLineWeight"
        Me.CbLineWeight.Nullable = False
        Me.CbLineWeight.Size = New System.Drawing.Size(87, 21)
        Me.CbLineWeight.TabIndex = 4
        Me.CbLineWeight.TabStop = False
        Me.CbLineWeight.Visible = False
        '
        'ACIColorList
        '
        Me.ACIColorList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ACIColorList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.ACIColorList.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.ACIColorList.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.ACIColorList.Location = New System.Drawing.Point(740, 195)
        Me.ACIColorList.MaxDropDownItems = 20
        Me.ACIColorList.Name = "ACIColorList"
        Me.ACIColorList.Nullable = False
        Me.ACIColorList.NullText = "7"
        Me.ACIColorList.Size = New System.Drawing.Size(87, 21)
        Me.ACIColorList.TabIndex = 5
        Me.ACIColorList.TabStop = False
        Me.ACIColorList.Visible = False
        '
        'CheckLocked
        '
        Me.CheckLocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance114.Image = resources.GetObject("Appearance46.Image")
        Appearance114.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance114.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckLocked.Appearance = Appearance114
        Me.CheckLocked.BackColor = System.Drawing.Color.Transparent
        Me.CheckLocked.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckLocked.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance115.Image = resources.GetObject("Appearance47.Image")
        Appearance115.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance115.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckLocked.CheckedAppearance = Appearance115
        Me.CheckLocked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckLocked.Location = New System.Drawing.Point(705, 334)
        Me.CheckLocked.Name = "CheckLocked"
        Me.CheckLocked.Size = New System.Drawing.Size(18, 18)
        Me.CheckLocked.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckLocked.TabIndex = 3
        Me.CheckLocked.TabStop = False
        Me.CheckLocked.Visible = False
        '
        'CheckFreeze
        '
        Me.CheckFreeze.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance116.Image = resources.GetObject("Appearance48.Image")
        Appearance116.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance116.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckFreeze.Appearance = Appearance116
        Me.CheckFreeze.BackColor = System.Drawing.Color.Transparent
        Me.CheckFreeze.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckFreeze.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance117.Image = resources.GetObject("Appearance49.Image")
        Appearance117.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance117.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckFreeze.CheckedAppearance = Appearance117
        Me.CheckFreeze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckFreeze.Location = New System.Drawing.Point(655, 334)
        Me.CheckFreeze.Name = "CheckFreeze"
        Me.CheckFreeze.Size = New System.Drawing.Size(18, 18)
        Me.CheckFreeze.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckFreeze.TabIndex = 1
        Me.CheckFreeze.TabStop = False
        Me.CheckFreeze.Visible = False
        '
        'CheckActive
        '
        Me.CheckActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance118.Image = resources.GetObject("Appearance50.Image")
        Appearance118.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance118.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckActive.Appearance = Appearance118
        Me.CheckActive.BackColor = System.Drawing.Color.Transparent
        Me.CheckActive.BackColorInternal = System.Drawing.Color.Transparent
        Me.CheckActive.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Appearance119.Image = resources.GetObject("Appearance51.Image")
        Appearance119.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance119.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.CheckActive.CheckedAppearance = Appearance119
        Me.CheckActive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckActive.Location = New System.Drawing.Point(679, 334)
        Me.CheckActive.Name = "CheckActive"
        Me.CheckActive.Size = New System.Drawing.Size(18, 18)
        Me.CheckActive.Style = Infragistics.Win.EditCheckStyle.Button
        Me.CheckActive.TabIndex = 2
        Me.CheckActive.TabStop = False
        Me.CheckActive.Visible = False
        '
        'GrpFileXmlData
        '
        Me.GrpFileXmlData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance120.BackColor = System.Drawing.Color.Transparent
        Me.GrpFileXmlData.ContentAreaAppearance = Appearance120
        Me.GrpFileXmlData.Controls.Add(Me.ChpFileXmlData)
        Me.GrpFileXmlData.Controls.Add(Me.LblFileXmlData)
        Me.GrpFileXmlData.Controls.Add(Me.BtnFileXmlData)
        Appearance121.BackColor = System.Drawing.Color.Silver
        Appearance121.BackColor2 = System.Drawing.Color.Gray
        Appearance121.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37Bright
        Me.GrpFileXmlData.HeaderAppearance = Appearance121
        Me.GrpFileXmlData.Location = New System.Drawing.Point(3, 3)
        Me.GrpFileXmlData.Name = "GrpFileXmlData"
        Me.GrpFileXmlData.Size = New System.Drawing.Size(676, 58)
        Me.GrpFileXmlData.TabIndex = 0
        Me.GrpFileXmlData.Text = "Emplacement et Nom par défaut du fichier data"
        Me.GrpFileXmlData.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'ChpFileXmlData
        '
        Me.ChpFileXmlData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpFileXmlData.Enabled = False
        Me.ChpFileXmlData.Location = New System.Drawing.Point(136, 25)
        Me.ChpFileXmlData.Name = "ChpFileXmlData"
        Me.ChpFileXmlData.Size = New System.Drawing.Size(500, 21)
        Me.ChpFileXmlData.TabIndex = 1
        '
        'LblFileXmlData
        '
        Appearance122.BackColor = System.Drawing.Color.Transparent
        Appearance122.TextVAlignAsString = "Middle"
        Me.LblFileXmlData.Appearance = Appearance122
        Me.LblFileXmlData.Location = New System.Drawing.Point(5, 25)
        Me.LblFileXmlData.Name = "LblFileXmlData"
        Me.LblFileXmlData.Size = New System.Drawing.Size(125, 21)
        Me.LblFileXmlData.TabIndex = 0
        Me.LblFileXmlData.Text = "Fichier"
        '
        'BtnFileXmlData
        '
        Me.BtnFileXmlData.AcceptsFocus = False
        Me.BtnFileXmlData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance123.Image = resources.GetObject("Appearance54.Image")
        Appearance123.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance123.ImageVAlign = Infragistics.Win.VAlign.Bottom
        Me.BtnFileXmlData.Appearance = Appearance123
        Me.BtnFileXmlData.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnFileXmlData.Enabled = False
        Me.BtnFileXmlData.Location = New System.Drawing.Point(642, 25)
        Me.BtnFileXmlData.Name = "BtnFileXmlData"
        Me.BtnFileXmlData.ShowFocusRect = False
        Me.BtnFileXmlData.Size = New System.Drawing.Size(27, 21)
        Me.BtnFileXmlData.TabIndex = 2
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 443)
        Me.StatusBar.Name = "StatusBar"
        StatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        StatusPanel1.Key = "BindingLed"
        StatusPanel1.Padding = New System.Drawing.Size(1, 0)
        StatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ControlContainer
        StatusPanel1.Width = 20
        StatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        StatusPanel2.Key = "Status"
        StatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance124.Image = resources.GetObject("Appearance3.Image")
        Appearance124.TextHAlignAsString = "Right"
        StatusPanel3.Appearance = Appearance124
        StatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        StatusPanel3.Key = "Updated"
        StatusPanel3.ToolTipText = "Enregistrement modifiés"
        StatusPanel3.Width = 75
        Appearance125.Image = resources.GetObject("Appearance4.Image")
        Appearance125.TextHAlignAsString = "Right"
        StatusPanel4.Appearance = Appearance125
        StatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        StatusPanel4.Key = "Deleted"
        StatusPanel4.ToolTipText = "Enregistrement supprimés"
        StatusPanel4.Width = 75
        Appearance126.Image = resources.GetObject("Appearance5.Image")
        Appearance126.TextHAlignAsString = "Right"
        StatusPanel5.Appearance = Appearance126
        StatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        StatusPanel5.Key = "Added"
        StatusPanel5.ToolTipText = "Enregistrement additionnés"
        StatusPanel5.Width = 75
        StatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        StatusPanel6.Key = "ProgressBar"
        Appearance127.BackColor = System.Drawing.Color.Transparent
        StatusPanel6.ProgressBarInfo.Appearance = Appearance127
        StatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        StatusPanel6.ProgressBarInfo.Value = 50
        StatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        StatusPanel6.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {StatusPanel1, StatusPanel2, StatusPanel3, StatusPanel4, StatusPanel5, StatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(692, 23)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2007
        '
        'TabMain
        '
        Me.TabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMain.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl3)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl1)
        Me.TabMain.Location = New System.Drawing.Point(3, 3)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.TabMain.Size = New System.Drawing.Size(686, 395)
        Me.TabMain.TabIndex = 3
        UltraTab1.Key = "Convertisseur"
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "Convertisseur"
        UltraTab2.Key = "Options"
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Options"
        Me.TabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabMain.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(682, 369)
        '
        'BtnAppliquer
        '
        Me.BtnAppliquer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAppliquer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAppliquer.Location = New System.Drawing.Point(491, 404)
        Me.BtnAppliquer.Name = "BtnAppliquer"
        Me.BtnAppliquer.Size = New System.Drawing.Size(96, 29)
        Me.BtnAppliquer.TabIndex = 2
        Me.BtnAppliquer.Text = "&Appliquer"
        UltraToolTipInfo7.ToolTipText = "Appliquer la convertion de calques"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAppliquer, UltraToolTipInfo7)
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(3, 404)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(96, 29)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "Annuler"
        UltraToolTipInfo8.ToolTipText = "Annuler"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnAnnuler, UltraToolTipInfo8)
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.BtnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOk.Location = New System.Drawing.Point(593, 404)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(96, 29)
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "Fermer"
        UltraToolTipInfo9.ToolTipText = "Fermer"
        Me.UltraToolTipManager.SetUltraToolTip(Me.BtnOk, UltraToolTipInfo9)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        '
        'DaLayers
        '
        Me.DaLayers.ClearBeforeFill = True
        '
        'DaModel
        '
        Me.DaModel.ClearBeforeFill = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ContainingControl = Me
        '
        'CFAcLayersConverter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(692, 466)
        Me.Controls.Add(Me.BtnAppliquer)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "CFAcLayersConverter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Convertisseur de calques"
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.BdnLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdnLayers.ResumeLayout(False)
        Me.BdnLayers.PerformLayout()
        CType(Me.BdsModelToListLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcLyConvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrid.ResumeLayout(False)
        CType(Me.CbModel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.GrpDiversOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDiversOptions.ResumeLayout(False)
        CType(Me.CkInclude_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkMajLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkPugeLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DropDownAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_AcCadNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAlias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbAliasName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbItemUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeLineEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbLineWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ACIColorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckFreeze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpFileXmlData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpFileXmlData.ResumeLayout(False)
        Me.GrpFileXmlData.PerformLayout()
        CType(Me.ChpFileXmlData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
