Partial Class CFRefArticles
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CbTarif_ButtonsLeft As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("ListTarif")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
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
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("pIns_ListInsert", -1)
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FolderPath")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FullFolderPath")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Files")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDynamic")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DynBlockName")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AsRef")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IndexList")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Selected")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListInsertToOptions")
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ListInsertToReference")
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ListInsertToOptions", 0)
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FolderPath")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InsToLayer")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InsItemName")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DynBlockName")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsSoudure")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsDynamic")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OptRotate")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OptMirror")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OptMove")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OptMoveRef")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OptExplode")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("XRef")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("YRef")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OSMODE")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AUTOSNAP")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("POLARANG")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("POLARMODE")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("OSNAPCOORD")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcOsmode")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcPTSmode")
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AcPolarAng")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("InsItemUse")
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ListInsertToReference", 0)
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FolderPath")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteEti")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoPrincipal")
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("ListInsertToReference", -1)
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FolderPath")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteEti")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoPrincipal", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFRefArticles))
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand8 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TarifToTexte", -1)
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifSSIV")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDVSSIV")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifCAN")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoFabriquant")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Libellé")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice1")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice2")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice3")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ArticlePourcent")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Symbole")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vue")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUSGBS")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoST")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitéId")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatérielID")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatériel")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteToPrix")
        Dim UltraGridBand9 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", 0)
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTabelle")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension1")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RabaisNet")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurAchat")
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsPréparation")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsFabrication")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsMontage")
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixRégie")
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixHeure")
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixMetré")
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixFixe")
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurMatériel")
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance69 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance70 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance71 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance72 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance74 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance75 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance76 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance77 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance78 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.CbTarif = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpListFiles = New Infragistics.Win.Misc.UltraGroupBox()
        Me.GridFilesList = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.BdsListInsert = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Pinsert = New TelreNex.DsPinsert()
        Me.GrpReference = New Infragistics.Win.Misc.UltraGroupBox()
        Me.LblCurNoArticle = New Infragistics.Win.Misc.UltraLabel()
        Me.CkSetNoPrincipal = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.LblTextEti = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpTextEti = New System.Windows.Forms.TextBox()
        Me.BdsInsertToReference = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblTarif = New Infragistics.Win.Misc.UltraLabel()
        Me.GridArticle = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.MnuStripGridArticle = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxNewRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxDelRef = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSetNoPrincipal = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSetDefTarif = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.CkStayInCatalogue = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CbDefTarif = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.GridCatalogue = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.MnuStripGridCatalogue = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxCatAddArticle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxCatActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.BdsTarifToTexte = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTarif = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdnListInsert = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BdnCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BdnMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BdnSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnRef_All = New System.Windows.Forms.ToolStripButton()
        Me.BdnRef_No = New System.Windows.Forms.ToolStripButton()
        Me.BdnRef_As = New System.Windows.Forms.ToolStripButton()
        Me.TabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.BtnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpListFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpListFiles.SuspendLayout()
        CType(Me.GridFilesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsListInsert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Pinsert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpReference, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpReference.SuspendLayout()
        CType(Me.CkSetNoPrincipal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsInsertToReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripGridArticle.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.CkStayInCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripGridCatalogue.SuspendLayout()
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdnListInsert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnListInsert.SuspendLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'CbTarif
        '
        Me.CbTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CbTarif_ButtonsLeft.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        CbTarif_ButtonsLeft.Key = "ListTarif"
        Me.CbTarif.ButtonsRight.Add(CbTarif_ButtonsLeft)
        Me.CbTarif.DataMember = "TblListCatalogue"
        Me.CbTarif.DataSource = Me.Ds_Catalogue
        Appearance1.BackColor = System.Drawing.SystemColors.Window
        Appearance1.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbTarif.DisplayLayout.Appearance = Appearance1
        Me.CbTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 100
        UltraGridColumn2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn2.Header.VisiblePosition = 2
        UltraGridColumn3.Header.VisiblePosition = 3
        UltraGridColumn3.Hidden = True
        UltraGridColumn4.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn4.Header.VisiblePosition = 5
        UltraGridColumn4.Hidden = True
        UltraGridColumn5.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn5.Header.VisiblePosition = 7
        UltraGridColumn5.Hidden = True
        UltraGridColumn13.Header.VisiblePosition = 4
        UltraGridColumn13.Hidden = True
        UltraGridColumn14.Header.VisiblePosition = 6
        UltraGridColumn14.Hidden = True
        UltraGridColumn15.Header.VisiblePosition = 1
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15})
        Me.CbTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.CbTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance2.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.GroupByBox.Appearance = Appearance2
        Appearance3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance3
        Me.CbTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance4.BackColor2 = System.Drawing.SystemColors.Control
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance4
        Me.CbTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance5.BackColor = System.Drawing.SystemColors.Window
        Appearance5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance5
        Appearance6.BackColor = System.Drawing.SystemColors.Highlight
        Appearance6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance6
        Me.CbTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbTarif.DisplayLayout.Override.CellAppearance = Appearance8
        Me.CbTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbTarif.DisplayLayout.Override.CellPadding = 0
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance9
        Appearance10.TextHAlignAsString = "Left"
        Me.CbTarif.DisplayLayout.Override.HeaderAppearance = Appearance10
        Me.CbTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.Color.Silver
        Me.CbTarif.DisplayLayout.Override.RowAppearance = Appearance12
        Me.CbTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance13
        Me.CbTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbTarif.DisplayMember = "Tarif"
        Me.CbTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTarif.Location = New System.Drawing.Point(140, 21)
        Me.CbTarif.MaxDropDownItems = 15
        Me.CbTarif.Name = "CbTarif"
        Me.CbTarif.Size = New System.Drawing.Size(411, 22)
        Me.CbTarif.TabIndex = 25
        Me.CbTarif.ValueMember = "Tarif"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpListFiles)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpReference)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(881, 353)
        '
        'GrpListFiles
        '
        Me.GrpListFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpListFiles.ContentAreaAppearance = Appearance14
        Me.GrpListFiles.Controls.Add(Me.GridFilesList)
        Me.GrpListFiles.Location = New System.Drawing.Point(3, 3)
        Me.GrpListFiles.Name = "GrpListFiles"
        Me.GrpListFiles.Size = New System.Drawing.Size(313, 347)
        Me.GrpListFiles.TabIndex = 16
        Me.GrpListFiles.Text = "Liste des symboles"
        Me.GrpListFiles.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XP
        '
        'GridFilesList
        '
        Me.GridFilesList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridFilesList.DataSource = Me.BdsListInsert
        Appearance15.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance15.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridFilesList.DisplayLayout.Appearance = Appearance15
        Me.GridFilesList.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn57.Header.VisiblePosition = 2
        UltraGridColumn57.Hidden = True
        UltraGridColumn7.Header.VisiblePosition = 3
        UltraGridColumn7.Hidden = True
        UltraGridColumn8.Header.VisiblePosition = 0
        UltraGridColumn8.Hidden = True
        UltraGridColumn9.Header.VisiblePosition = 5
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 100
        UltraGridColumn10.Header.VisiblePosition = 4
        UltraGridColumn11.Header.VisiblePosition = 1
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 7
        UltraGridColumn12.Hidden = True
        UltraGridColumn16.Header.VisiblePosition = 6
        UltraGridColumn16.Hidden = True
        UltraGridColumn66.Header.VisiblePosition = 8
        UltraGridColumn66.Hidden = True
        UltraGridColumn50.Header.VisiblePosition = 9
        UltraGridColumn50.Hidden = True
        UltraGridColumn23.Header.VisiblePosition = 10
        UltraGridColumn24.Header.VisiblePosition = 11
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn57, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn16, UltraGridColumn66, UltraGridColumn50, UltraGridColumn23, UltraGridColumn24})
        UltraGridBand2.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        UltraGridBand2.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand2.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand2.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand2.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand2.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        UltraGridColumn26.Header.VisiblePosition = 0
        UltraGridColumn27.Header.VisiblePosition = 1
        UltraGridColumn28.Header.VisiblePosition = 2
        UltraGridColumn29.Header.VisiblePosition = 3
        UltraGridColumn30.Header.VisiblePosition = 4
        UltraGridColumn31.Header.VisiblePosition = 5
        UltraGridColumn32.Header.VisiblePosition = 6
        UltraGridColumn33.Header.VisiblePosition = 7
        UltraGridColumn34.Header.VisiblePosition = 8
        UltraGridColumn35.Header.VisiblePosition = 9
        UltraGridColumn36.Header.VisiblePosition = 10
        UltraGridColumn37.Header.VisiblePosition = 11
        UltraGridColumn38.Header.VisiblePosition = 12
        UltraGridColumn39.Header.VisiblePosition = 13
        UltraGridColumn40.Header.VisiblePosition = 14
        UltraGridColumn41.Header.VisiblePosition = 15
        UltraGridColumn42.Header.VisiblePosition = 16
        UltraGridColumn43.Header.VisiblePosition = 17
        UltraGridColumn44.Header.VisiblePosition = 18
        UltraGridColumn45.Header.VisiblePosition = 19
        UltraGridColumn52.Header.VisiblePosition = 20
        UltraGridColumn53.Header.VisiblePosition = 21
        UltraGridColumn54.Header.VisiblePosition = 22
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn52, UltraGridColumn53, UltraGridColumn54})
        UltraGridColumn55.Header.VisiblePosition = 0
        UltraGridColumn55.Hidden = True
        UltraGridColumn56.Header.VisiblePosition = 1
        UltraGridColumn56.Hidden = True
        UltraGridColumn58.Header.VisiblePosition = 2
        UltraGridColumn59.Header.VisiblePosition = 3
        UltraGridColumn60.Header.VisiblePosition = 4
        UltraGridColumn61.Header.VisiblePosition = 5
        UltraGridColumn62.Header.VisiblePosition = 6
        UltraGridColumn63.Header.VisiblePosition = 7
        UltraGridColumn64.Header.VisiblePosition = 8
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn55, UltraGridColumn56, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64})
        Me.GridFilesList.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.GridFilesList.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridFilesList.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.GridFilesList.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridFilesList.DisplayLayout.CaptionAppearance = Appearance16
        Me.GridFilesList.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance17.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFilesList.DisplayLayout.GroupByBox.Appearance = Appearance17
        Appearance18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFilesList.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance18
        Me.GridFilesList.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance19.BackColor2 = System.Drawing.SystemColors.Control
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridFilesList.DisplayLayout.GroupByBox.PromptAppearance = Appearance19
        Me.GridFilesList.DisplayLayout.MaxColScrollRegions = 1
        Me.GridFilesList.DisplayLayout.MaxRowScrollRegions = 1
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridFilesList.DisplayLayout.Override.ActiveCellAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance21.ForeColor = System.Drawing.Color.Red
        Me.GridFilesList.DisplayLayout.Override.ActiveRowAppearance = Appearance21
        Me.GridFilesList.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridFilesList.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridFilesList.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.GridFilesList.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance22.BackColor = System.Drawing.SystemColors.Window
        Me.GridFilesList.DisplayLayout.Override.CardAreaAppearance = Appearance22
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Appearance23.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridFilesList.DisplayLayout.Override.CellAppearance = Appearance23
        Me.GridFilesList.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFilesList.DisplayLayout.Override.CellPadding = 0
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridFilesList.DisplayLayout.Override.EditCellAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.GridFilesList.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance26.TextHAlignAsString = "Left"
        Me.GridFilesList.DisplayLayout.Override.HeaderAppearance = Appearance26
        Me.GridFilesList.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridFilesList.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Me.GridFilesList.DisplayLayout.Override.RowAppearance = Appearance27
        Appearance28.BackColor = System.Drawing.Color.Gray
        Me.GridFilesList.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance28
        Me.GridFilesList.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridFilesList.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridFilesList.DisplayLayout.Override.SelectedRowAppearance = Appearance29
        Me.GridFilesList.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFilesList.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridFilesList.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridFilesList.DisplayLayout.Override.TemplateAddRowAppearance = Appearance30
        Me.GridFilesList.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridFilesList.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridFilesList.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridFilesList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridFilesList.Location = New System.Drawing.Point(5, 24)
        Me.GridFilesList.Name = "GridFilesList"
        Me.GridFilesList.Size = New System.Drawing.Size(303, 318)
        Me.GridFilesList.TabIndex = 8
        Me.GridFilesList.Text = "Liste Fichiers"
        Me.GridFilesList.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnRowChange
        '
        'BdsListInsert
        '
        Me.BdsListInsert.DataMember = "pIns_ListInsert"
        Me.BdsListInsert.DataSource = Me.Ds_Pinsert
        '
        'Ds_Pinsert
        '
        Me.Ds_Pinsert.DataSetName = "DsPinsert"
        Me.Ds_Pinsert.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GrpReference
        '
        Me.GrpReference.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpReference.ContentAreaAppearance = Appearance31
        Me.GrpReference.Controls.Add(Me.LblCurNoArticle)
        Me.GrpReference.Controls.Add(Me.CkSetNoPrincipal)
        Me.GrpReference.Controls.Add(Me.CbTarif)
        Me.GrpReference.Controls.Add(Me.LblTextEti)
        Me.GrpReference.Controls.Add(Me.ChpTextEti)
        Me.GrpReference.Controls.Add(Me.LblTarif)
        Me.GrpReference.Controls.Add(Me.GridArticle)
        Me.GrpReference.Location = New System.Drawing.Point(322, 3)
        Me.GrpReference.Name = "GrpReference"
        Me.GrpReference.Size = New System.Drawing.Size(556, 347)
        Me.GrpReference.TabIndex = 15
        Me.GrpReference.Text = "Références de symbole"
        Me.GrpReference.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.XP
        '
        'LblCurNoArticle
        '
        Appearance32.TextVAlignAsString = "Middle"
        Me.LblCurNoArticle.Appearance = Appearance32
        Me.LblCurNoArticle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblCurNoArticle.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.LblCurNoArticle.Location = New System.Drawing.Point(5, 103)
        Me.LblCurNoArticle.Name = "LblCurNoArticle"
        Me.LblCurNoArticle.Size = New System.Drawing.Size(129, 19)
        Me.LblCurNoArticle.TabIndex = 27
        '
        'CkSetNoPrincipal
        '
        Me.CkSetNoPrincipal.BackColor = System.Drawing.Color.Transparent
        Me.CkSetNoPrincipal.BackColorInternal = System.Drawing.Color.Transparent
        Me.CkSetNoPrincipal.Location = New System.Drawing.Point(140, 103)
        Me.CkSetNoPrincipal.Name = "CkSetNoPrincipal"
        Me.CkSetNoPrincipal.Size = New System.Drawing.Size(352, 20)
        Me.CkSetNoPrincipal.TabIndex = 26
        Me.CkSetNoPrincipal.Text = "Définir comme No Principal"
        '
        'LblTextEti
        '
        Appearance33.TextVAlignAsString = "Middle"
        Me.LblTextEti.Appearance = Appearance33
        Me.LblTextEti.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTextEti.Location = New System.Drawing.Point(5, 51)
        Me.LblTextEti.Name = "LblTextEti"
        Me.LblTextEti.Size = New System.Drawing.Size(129, 19)
        Me.LblTextEti.TabIndex = 10
        Me.LblTextEti.Text = "Texte d'étiquette"
        '
        'ChpTextEti
        '
        Me.ChpTextEti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpTextEti.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsInsertToReference, "TexteEti", True))
        Me.ChpTextEti.Location = New System.Drawing.Point(140, 50)
        Me.ChpTextEti.Multiline = True
        Me.ChpTextEti.Name = "ChpTextEti"
        Me.ChpTextEti.Size = New System.Drawing.Size(410, 47)
        Me.ChpTextEti.TabIndex = 9
        '
        'BdsInsertToReference
        '
        Me.BdsInsertToReference.AllowNew = True
        Me.BdsInsertToReference.DataMember = "ListInsertToReference"
        Me.BdsInsertToReference.DataSource = Me.BdsListInsert
        '
        'LblTarif
        '
        Appearance34.TextVAlignAsString = "Middle"
        Me.LblTarif.Appearance = Appearance34
        Me.LblTarif.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTarif.Location = New System.Drawing.Point(5, 25)
        Me.LblTarif.Name = "LblTarif"
        Me.LblTarif.Size = New System.Drawing.Size(129, 19)
        Me.LblTarif.TabIndex = 2
        Me.LblTarif.Text = "Tarif"
        '
        'GridArticle
        '
        Me.GridArticle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridArticle.ContextMenuStrip = Me.MnuStripGridArticle
        Me.GridArticle.DataSource = Me.BdsInsertToReference
        Appearance35.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance35.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.GridArticle.DisplayLayout.Appearance = Appearance35
        Me.GridArticle.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn18.Header.VisiblePosition = 0
        UltraGridColumn18.Hidden = True
        UltraGridColumn19.Header.VisiblePosition = 2
        UltraGridColumn19.Hidden = True
        UltraGridColumn6.EditorComponent = Me.CbTarif
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn6.Width = 81
        UltraGridColumn20.Header.VisiblePosition = 3
        UltraGridColumn21.Header.VisiblePosition = 6
        UltraGridColumn22.Header.VisiblePosition = 4
        UltraGridColumn25.Header.VisiblePosition = 5
        UltraGridColumn25.Hidden = True
        UltraGridColumn46.Header.VisiblePosition = 7
        UltraGridColumn51.Header.VisiblePosition = 8
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn18, UltraGridColumn19, UltraGridColumn6, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn25, UltraGridColumn46, UltraGridColumn51})
        UltraGridBand3.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        UltraGridBand3.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        UltraGridBand3.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        UltraGridBand3.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticle.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridArticle.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance36.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridArticle.DisplayLayout.CaptionAppearance = Appearance36
        Me.GridArticle.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance37.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance37.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.BorderColor = System.Drawing.SystemColors.Window
        Me.GridArticle.DisplayLayout.GroupByBox.Appearance = Appearance37
        Appearance38.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridArticle.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance38
        Me.GridArticle.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance39.BackColor2 = System.Drawing.SystemColors.Control
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridArticle.DisplayLayout.GroupByBox.PromptAppearance = Appearance39
        Me.GridArticle.DisplayLayout.MaxColScrollRegions = 1
        Me.GridArticle.DisplayLayout.MaxRowScrollRegions = 1
        Appearance40.BackColor = System.Drawing.SystemColors.Window
        Appearance40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridArticle.DisplayLayout.Override.ActiveCellAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance41.ForeColor = System.Drawing.Color.Red
        Me.GridArticle.DisplayLayout.Override.ActiveRowAppearance = Appearance41
        Me.GridArticle.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridArticle.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance42.BackColor = System.Drawing.SystemColors.Window
        Me.GridArticle.DisplayLayout.Override.CardAreaAppearance = Appearance42
        Appearance43.BorderColor = System.Drawing.Color.Silver
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridArticle.DisplayLayout.Override.CellAppearance = Appearance43
        Me.GridArticle.DisplayLayout.Override.CellMultiLine = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticle.DisplayLayout.Override.CellPadding = 0
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridArticle.DisplayLayout.Override.EditCellAppearance = Appearance44
        Appearance45.BackColor = System.Drawing.SystemColors.Control
        Appearance45.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance45.BorderColor = System.Drawing.SystemColors.Window
        Me.GridArticle.DisplayLayout.Override.GroupByRowAppearance = Appearance45
        Appearance46.TextHAlignAsString = "Left"
        Me.GridArticle.DisplayLayout.Override.HeaderAppearance = Appearance46
        Me.GridArticle.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridArticle.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance47.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticle.DisplayLayout.Override.RowAlternateAppearance = Appearance47
        Appearance48.BackColor = System.Drawing.SystemColors.Window
        Appearance48.BorderColor = System.Drawing.Color.Silver
        Me.GridArticle.DisplayLayout.Override.RowAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.Color.Gray
        Me.GridArticle.DisplayLayout.Override.RowSelectorHeaderAppearance = Appearance49
        Me.GridArticle.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticle.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance50.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridArticle.DisplayLayout.Override.SelectedRowAppearance = Appearance50
        Me.GridArticle.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridArticle.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridArticle.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance51.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridArticle.DisplayLayout.Override.TemplateAddRowAppearance = Appearance51
        Me.GridArticle.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridArticle.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridArticle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridArticle.Location = New System.Drawing.Point(5, 129)
        Me.GridArticle.Name = "GridArticle"
        Me.GridArticle.Size = New System.Drawing.Size(546, 213)
        Me.GridArticle.TabIndex = 1
        Me.GridArticle.Text = "Référence d'Article"
        Me.GridArticle.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'MnuStripGridArticle
        '
        Me.MnuStripGridArticle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxNewRef, Me.CtxDelRef, Me.CtxSep1, Me.CtxSetNoPrincipal, Me.CtxSetDefTarif, Me.ToolStripSeparator1, Me.CtxActualise})
        Me.MnuStripGridArticle.Name = "MnuStripGridArticle"
        Me.MnuStripGridArticle.Size = New System.Drawing.Size(222, 126)
        '
        'CtxNewRef
        '
        Me.CtxNewRef.Image = CType(resources.GetObject("CtxNewRef.Image"), System.Drawing.Image)
        Me.CtxNewRef.Name = "CtxNewRef"
        Me.CtxNewRef.Size = New System.Drawing.Size(221, 22)
        Me.CtxNewRef.Text = "Nouveau"
        '
        'CtxDelRef
        '
        Me.CtxDelRef.Image = CType(resources.GetObject("CtxDelRef.Image"), System.Drawing.Image)
        Me.CtxDelRef.Name = "CtxDelRef"
        Me.CtxDelRef.Size = New System.Drawing.Size(221, 22)
        Me.CtxDelRef.Text = "Supprimer"
        '
        'CtxSep1
        '
        Me.CtxSep1.Name = "CtxSep1"
        Me.CtxSep1.Size = New System.Drawing.Size(218, 6)
        '
        'CtxSetNoPrincipal
        '
        Me.CtxSetNoPrincipal.Image = CType(resources.GetObject("CtxSetNoPrincipal.Image"), System.Drawing.Image)
        Me.CtxSetNoPrincipal.Name = "CtxSetNoPrincipal"
        Me.CtxSetNoPrincipal.Size = New System.Drawing.Size(221, 22)
        Me.CtxSetNoPrincipal.Text = "Définir comme No Principal"
        Me.CtxSetNoPrincipal.ToolTipText = "Définir cette Article comme le No Principal du groupe"
        '
        'CtxSetDefTarif
        '
        Me.CtxSetDefTarif.Image = CType(resources.GetObject("CtxSetDefTarif.Image"), System.Drawing.Image)
        Me.CtxSetDefTarif.Name = "CtxSetDefTarif"
        Me.CtxSetDefTarif.Size = New System.Drawing.Size(221, 22)
        Me.CtxSetDefTarif.Text = "Définir ce Tarif par défaut"
        Me.CtxSetDefTarif.ToolTipText = "Définir le Tarif de cet article comme Tarif par défaut"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'CtxActualise
        '
        Me.CtxActualise.Image = CType(resources.GetObject("CtxActualise.Image"), System.Drawing.Image)
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(221, 22)
        Me.CtxActualise.Text = "Actualiser"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CkStayInCatalogue)
        Me.UltraTabPageControl2.Controls.Add(Me.CbDefTarif)
        Me.UltraTabPageControl2.Controls.Add(Me.GridCatalogue)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(881, 353)
        '
        'CkStayInCatalogue
        '
        Me.CkStayInCatalogue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkStayInCatalogue.Location = New System.Drawing.Point(646, 2)
        Me.CkStayInCatalogue.Name = "CkStayInCatalogue"
        Me.CkStayInCatalogue.Size = New System.Drawing.Size(222, 23)
        Me.CkStayInCatalogue.TabIndex = 5
        Me.CkStayInCatalogue.Text = "Sur ajout d'un Article, revenir au Détail"
        '
        'CbDefTarif
        '
        Me.CbDefTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbDefTarif.DataMember = "TblListCatalogue"
        Me.CbDefTarif.DataSource = Me.Ds_Catalogue
        Appearance52.BackColor = System.Drawing.SystemColors.Window
        Appearance52.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbDefTarif.DisplayLayout.Appearance = Appearance52
        Me.CbDefTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn76.Header.VisiblePosition = 0
        UltraGridColumn77.Header.VisiblePosition = 1
        UltraGridColumn78.Header.VisiblePosition = 2
        UltraGridColumn79.Header.VisiblePosition = 3
        UltraGridColumn80.Header.VisiblePosition = 4
        UltraGridColumn81.Header.VisiblePosition = 5
        UltraGridColumn82.Header.VisiblePosition = 6
        UltraGridColumn83.Header.VisiblePosition = 7
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83})
        Me.CbDefTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.CbDefTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbDefTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance53.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance53.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance53.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance53.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.GroupByBox.Appearance = Appearance53
        Appearance54.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance54
        Me.CbDefTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance55.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance55.BackColor2 = System.Drawing.SystemColors.Control
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance55.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbDefTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance55
        Me.CbDefTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbDefTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance56.BackColor = System.Drawing.SystemColors.Window
        Appearance56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbDefTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance56
        Appearance57.BackColor = System.Drawing.SystemColors.Highlight
        Appearance57.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbDefTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance57
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbDefTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance58.BackColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.CardAreaAppearance = Appearance58
        Appearance59.BorderColor = System.Drawing.Color.Silver
        Appearance59.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbDefTarif.DisplayLayout.Override.CellAppearance = Appearance59
        Me.CbDefTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbDefTarif.DisplayLayout.Override.CellPadding = 0
        Appearance60.BackColor = System.Drawing.SystemColors.Control
        Appearance60.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance60.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance60.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance60.BorderColor = System.Drawing.SystemColors.Window
        Me.CbDefTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance60
        Appearance61.TextHAlignAsString = "Left"
        Me.CbDefTarif.DisplayLayout.Override.HeaderAppearance = Appearance61
        Me.CbDefTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbDefTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance62.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbDefTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance62
        Appearance63.BackColor = System.Drawing.SystemColors.Window
        Appearance63.BorderColor = System.Drawing.Color.Silver
        Me.CbDefTarif.DisplayLayout.Override.RowAppearance = Appearance63
        Me.CbDefTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance64.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbDefTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance64
        Me.CbDefTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbDefTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbDefTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbDefTarif.DisplayMember = "Tarif"
        Me.CbDefTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbDefTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbDefTarif.Location = New System.Drawing.Point(3, 3)
        Me.CbDefTarif.MaxDropDownItems = 15
        Me.CbDefTarif.Name = "CbDefTarif"
        Me.CbDefTarif.Size = New System.Drawing.Size(637, 22)
        Me.CbDefTarif.TabIndex = 4
        Me.CbDefTarif.ValueMember = "Tarif"
        '
        'GridCatalogue
        '
        Me.GridCatalogue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCatalogue.ContextMenuStrip = Me.MnuStripGridCatalogue
        Me.GridCatalogue.DataSource = Me.BdsTarifToTexte
        Me.GridCatalogue.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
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
        UltraGridColumn95.Header.VisiblePosition = 11
        UltraGridColumn96.Header.VisiblePosition = 12
        UltraGridColumn97.Header.VisiblePosition = 13
        UltraGridColumn98.Header.VisiblePosition = 14
        UltraGridColumn99.Header.VisiblePosition = 15
        UltraGridColumn100.Header.VisiblePosition = 16
        UltraGridColumn101.Header.VisiblePosition = 17
        UltraGridColumn102.Header.VisiblePosition = 18
        UltraGridColumn103.Header.VisiblePosition = 19
        UltraGridColumn104.Header.VisiblePosition = 20
        UltraGridColumn105.Header.VisiblePosition = 21
        UltraGridColumn106.Header.VisiblePosition = 22
        UltraGridBand8.Columns.AddRange(New Object() {UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106})
        UltraGridColumn107.Header.VisiblePosition = 0
        UltraGridColumn108.Header.VisiblePosition = 1
        UltraGridColumn109.Header.VisiblePosition = 2
        UltraGridColumn110.Header.VisiblePosition = 3
        UltraGridColumn111.Header.VisiblePosition = 4
        UltraGridColumn112.Header.VisiblePosition = 5
        UltraGridColumn113.Header.VisiblePosition = 6
        UltraGridColumn114.Header.VisiblePosition = 7
        UltraGridColumn115.Header.VisiblePosition = 8
        UltraGridColumn116.Header.VisiblePosition = 9
        UltraGridColumn117.Header.VisiblePosition = 10
        UltraGridColumn118.Header.VisiblePosition = 11
        UltraGridColumn119.Header.VisiblePosition = 12
        UltraGridColumn120.Header.VisiblePosition = 13
        UltraGridColumn121.Header.VisiblePosition = 14
        UltraGridColumn122.Header.VisiblePosition = 15
        UltraGridColumn123.Header.VisiblePosition = 16
        UltraGridColumn124.Header.VisiblePosition = 17
        UltraGridColumn125.Header.VisiblePosition = 18
        UltraGridColumn126.Header.VisiblePosition = 19
        UltraGridColumn127.Header.VisiblePosition = 20
        UltraGridColumn128.Header.VisiblePosition = 21
        UltraGridColumn129.Header.VisiblePosition = 22
        UltraGridBand9.Columns.AddRange(New Object() {UltraGridColumn107, UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125, UltraGridColumn126, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129})
        Me.GridCatalogue.DisplayLayout.BandsSerializer.Add(UltraGridBand8)
        Me.GridCatalogue.DisplayLayout.BandsSerializer.Add(UltraGridBand9)
        Me.GridCatalogue.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance65.BackColor = System.Drawing.Color.CornflowerBlue
        Appearance65.BackColor2 = System.Drawing.Color.White
        Appearance65.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridCatalogue.DisplayLayout.CaptionAppearance = Appearance65
        Me.GridCatalogue.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance66.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance66.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance66.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance66.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.GroupByBox.Appearance = Appearance66
        Appearance67.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCatalogue.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance67
        Me.GridCatalogue.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance68.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance68.BackColor2 = System.Drawing.SystemColors.Control
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance68.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GridCatalogue.DisplayLayout.GroupByBox.PromptAppearance = Appearance68
        Me.GridCatalogue.DisplayLayout.MaxColScrollRegions = 1
        Me.GridCatalogue.DisplayLayout.MaxRowScrollRegions = 1
        Appearance69.BackColor = System.Drawing.SystemColors.Window
        Appearance69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridCatalogue.DisplayLayout.Override.ActiveCellAppearance = Appearance69
        Appearance70.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance70.ForeColor = System.Drawing.Color.Red
        Me.GridCatalogue.DisplayLayout.Override.ActiveRowAppearance = Appearance70
        Me.GridCatalogue.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.GridCatalogue.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridCatalogue.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.GridCatalogue.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridCatalogue.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.GridCatalogue.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance71.BackColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.Override.CardAreaAppearance = Appearance71
        Appearance72.BorderColor = System.Drawing.Color.Silver
        Appearance72.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.GridCatalogue.DisplayLayout.Override.CellAppearance = Appearance72
        Me.GridCatalogue.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.GridCatalogue.DisplayLayout.Override.CellPadding = 0
        Me.GridCatalogue.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance73.BackColor = System.Drawing.SystemColors.Control
        Appearance73.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance73.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance73.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance73.BorderColor = System.Drawing.SystemColors.Window
        Me.GridCatalogue.DisplayLayout.Override.GroupByRowAppearance = Appearance73
        Appearance74.TextHAlignAsString = "Left"
        Me.GridCatalogue.DisplayLayout.Override.HeaderAppearance = Appearance74
        Me.GridCatalogue.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridCatalogue.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance75.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridCatalogue.DisplayLayout.Override.RowAlternateAppearance = Appearance75
        Appearance76.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GridCatalogue.DisplayLayout.Override.RowAppearance = Appearance76
        Me.GridCatalogue.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridCatalogue.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Free
        Appearance77.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance77.ForeColor = System.Drawing.Color.White
        Me.GridCatalogue.DisplayLayout.Override.SelectedRowAppearance = Appearance77
        Me.GridCatalogue.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.GridCatalogue.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance78.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GridCatalogue.DisplayLayout.Override.TemplateAddRowAppearance = Appearance78
        Me.GridCatalogue.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridCatalogue.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridCatalogue.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridCatalogue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCatalogue.Location = New System.Drawing.Point(3, 31)
        Me.GridCatalogue.Name = "GridCatalogue"
        Me.GridCatalogue.Size = New System.Drawing.Size(865, 311)
        Me.GridCatalogue.SyncWithCurrencyManager = False
        Me.GridCatalogue.TabIndex = 6
        Me.GridCatalogue.Text = "Liste des Articles"
        Me.GridCatalogue.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'MnuStripGridCatalogue
        '
        Me.MnuStripGridCatalogue.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxCatAddArticle, Me.ToolStripSeparator4, Me.CtxCatActualise})
        Me.MnuStripGridCatalogue.Name = "MnuStripGridCatalogue"
        Me.MnuStripGridCatalogue.Size = New System.Drawing.Size(168, 54)
        '
        'CtxCatAddArticle
        '
        Me.CtxCatAddArticle.Image = CType(resources.GetObject("CtxCatAddArticle.Image"), System.Drawing.Image)
        Me.CtxCatAddArticle.Name = "CtxCatAddArticle"
        Me.CtxCatAddArticle.Size = New System.Drawing.Size(167, 22)
        Me.CtxCatAddArticle.Text = "Ajouter un Article"
        Me.CtxCatAddArticle.ToolTipText = "Ajouter un ou des Article(s) a liste des références courante"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(164, 6)
        '
        'CtxCatActualise
        '
        Me.CtxCatActualise.Image = CType(resources.GetObject("CtxCatActualise.Image"), System.Drawing.Image)
        Me.CtxCatActualise.Name = "CtxCatActualise"
        Me.CtxCatActualise.Size = New System.Drawing.Size(167, 22)
        Me.CtxCatActualise.Text = "Actualiser"
        '
        'BdsTarifToTexte
        '
        Me.BdsTarifToTexte.DataMember = "TarifToTexte"
        Me.BdsTarifToTexte.DataSource = Me.BdsTarif
        '
        'BdsTarif
        '
        Me.BdsTarif.DataMember = "Article Tarifs"
        Me.BdsTarif.DataSource = Me.Ds_Catalogue
        '
        'BdnListInsert
        '
        Me.BdnListInsert.AddNewItem = Nothing
        Me.BdnListInsert.BindingSource = Me.BdsListInsert
        Me.BdnListInsert.CountItem = Me.BdnCountItem
        Me.BdnListInsert.DeleteItem = Nothing
        Me.BdnListInsert.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BdnMoveFirstItem, Me.BdnMovePreviousItem, Me.BdnSeparator, Me.BdnPositionItem, Me.BdnCountItem, Me.BdnSeparator1, Me.BdnMoveNextItem, Me.BdnMoveLastItem, Me.BdnSeparator2, Me.BdnSaveItem, Me.ToolStripSeparator2, Me.BdnRef_All, Me.BdnRef_No, Me.BdnRef_As})
        Me.BdnListInsert.Location = New System.Drawing.Point(0, 0)
        Me.BdnListInsert.MoveFirstItem = Me.BdnMoveFirstItem
        Me.BdnListInsert.MoveLastItem = Me.BdnMoveLastItem
        Me.BdnListInsert.MoveNextItem = Me.BdnMoveNextItem
        Me.BdnListInsert.MovePreviousItem = Me.BdnMovePreviousItem
        Me.BdnListInsert.Name = "BdnListInsert"
        Me.BdnListInsert.PositionItem = Me.BdnPositionItem
        Me.BdnListInsert.Size = New System.Drawing.Size(892, 25)
        Me.BdnListInsert.TabIndex = 2
        Me.BdnListInsert.Text = "BdnListInsert"
        '
        'BdnCountItem
        '
        Me.BdnCountItem.Name = "BdnCountItem"
        Me.BdnCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BdnCountItem.Text = "de {0}"
        Me.BdnCountItem.ToolTipText = "Nombre total d'éléments"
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
        'BdnSeparator
        '
        Me.BdnSeparator.Name = "BdnSeparator"
        Me.BdnSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BdnPositionItem
        '
        Me.BdnPositionItem.AccessibleName = "Position"
        Me.BdnPositionItem.AutoSize = False
        Me.BdnPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BdnPositionItem.Name = "BdnPositionItem"
        Me.BdnPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BdnPositionItem.Text = "0"
        Me.BdnPositionItem.ToolTipText = "Position actuelle"
        '
        'BdnSeparator1
        '
        Me.BdnSeparator1.Name = "BdnSeparator1"
        Me.BdnSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'BdnSeparator2
        '
        Me.BdnSeparator2.Name = "BdnSeparator2"
        Me.BdnSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnSaveItem
        '
        Me.BdnSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveItem.Enabled = False
        Me.BdnSaveItem.Image = CType(resources.GetObject("BdnSaveItem.Image"), System.Drawing.Image)
        Me.BdnSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnSaveItem.Name = "BdnSaveItem"
        Me.BdnSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnSaveItem.Text = "Enregistre"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnRef_All
        '
        Me.BdnRef_All.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnRef_All.Image = CType(resources.GetObject("BdnRef_All.Image"), System.Drawing.Image)
        Me.BdnRef_All.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnRef_All.Name = "BdnRef_All"
        Me.BdnRef_All.Size = New System.Drawing.Size(23, 22)
        Me.BdnRef_All.ToolTipText = "Tous les Symboles"
        '
        'BdnRef_No
        '
        Me.BdnRef_No.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnRef_No.Image = CType(resources.GetObject("BdnRef_No.Image"), System.Drawing.Image)
        Me.BdnRef_No.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnRef_No.Name = "BdnRef_No"
        Me.BdnRef_No.Size = New System.Drawing.Size(23, 22)
        Me.BdnRef_No.Text = "ToolStripButton2"
        Me.BdnRef_No.ToolTipText = "Symboles sans Références"
        '
        'BdnRef_As
        '
        Me.BdnRef_As.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnRef_As.Image = CType(resources.GetObject("BdnRef_As.Image"), System.Drawing.Image)
        Me.BdnRef_As.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnRef_As.Name = "BdnRef_As"
        Me.BdnRef_As.Size = New System.Drawing.Size(23, 22)
        Me.BdnRef_As.Text = "ToolStripButton3"
        Me.BdnRef_As.ToolTipText = "Symboles avec Références"
        '
        'TabMain
        '
        Me.TabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl1)
        Me.TabMain.Controls.Add(Me.UltraTabPageControl2)
        Me.TabMain.Enabled = False
        Me.TabMain.Location = New System.Drawing.Point(3, 28)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.TabMain.Size = New System.Drawing.Size(885, 379)
        Me.TabMain.TabIndex = 21
        UltraTab1.Key = "Reference"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Référence de Symbole"
        UltraTab2.Key = "Catalogue"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Catalogue"
        Me.TabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.TabMain.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(881, 353)
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 451)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel1.Key = "BindingLed"
        UltraStatusPanel1.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Button
        UltraStatusPanel1.Width = 20
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Status"
        UltraStatusPanel2.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance79.Image = My.Resources.Resources.CtxModifie
        Appearance79.TextHAlignAsString = "Right"
        UltraStatusPanel3.Appearance = Appearance79
        UltraStatusPanel3.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel3.Key = "Updated"
        UltraStatusPanel3.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel3.Width = 75
        Appearance80.Image = My.Resources.Resources.CtxSupprimer
        Appearance80.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance80
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance81.Image = My.Resources.Resources.CtxNouveau
        Appearance81.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance81
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance82.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance82
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.SegmentedPartial
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        UltraStatusPanel6.Width = 150
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(892, 23)
        Me.StatusBar.TabIndex = 24
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.Office2003
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(3, 413)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(166, 32)
        Me.BtnCancel.TabIndex = 23
        Me.BtnCancel.Text = "&Annuler"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2010Button
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(722, 413)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(166, 32)
        Me.BtnOK.TabIndex = 22
        Me.BtnOK.Text = "O&k"
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'CFRefArticles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 474)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.BdnListInsert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "CFRefArticles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Réferences de Symboles"
        Me.TopMost = True
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpListFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpListFiles.ResumeLayout(False)
        CType(Me.GridFilesList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsListInsert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_Pinsert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpReference, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpReference.ResumeLayout(False)
        Me.GrpReference.PerformLayout()
        CType(Me.CkSetNoPrincipal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsInsertToReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridArticle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripGridArticle.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.CkStayInCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbDefTarif, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripGridCatalogue.ResumeLayout(False)
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdsTarif.Sort = "Tarif"
        CType(Me.BdnListInsert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdnListInsert.ResumeLayout(False)
        Me.BdnListInsert.PerformLayout()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
