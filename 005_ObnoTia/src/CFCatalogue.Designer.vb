Partial Class CFCatalogue
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LblTarif As Infragistics.Win.Misc.UltraLabel
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTabelle")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension1")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RabaisNet")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurAchat")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsPréparation")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsFabrication")
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsMontage")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixRégie")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixHeure")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixMetré")
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixFixe")
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurMatériel")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("BtnSetTabelles")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Article Unité", -1)
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUnité")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TarifToDimension", -1)
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TarifToTexte", -1)
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifSSIV")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDVSSIV")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TarifCAN")
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoFabriquant")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Libellé")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice1")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice2")
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Indice3")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ArticlePourcent")
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Symbole")
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Vue")
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUSGBS")
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoST")
        Dim UltraGridColumn49 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("UnitéId")
        Dim UltraGridColumn50 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatérielID")
        Dim UltraGridColumn51 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GenreMatériel")
        Dim UltraGridColumn52 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TexteToPrix")
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", 0)
        Dim UltraGridColumn53 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn54 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn55 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn56 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTabelle")
        Dim UltraGridColumn57 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn58 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn59 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn60 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension1")
        Dim UltraGridColumn61 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn62 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn63 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RabaisNet")
        Dim UltraGridColumn64 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurAchat")
        Dim UltraGridColumn65 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsPréparation")
        Dim UltraGridColumn66 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsFabrication")
        Dim UltraGridColumn67 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsMontage")
        Dim UltraGridColumn68 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn69 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixRégie")
        Dim UltraGridColumn70 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixHeure")
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixMetré")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixFixe")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurMatériel")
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
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("BtnListUnité")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Article Unité", -1)
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoUnité")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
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
        Dim Appearance79 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TexteToPrix", -1)
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTabelle")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSSIV")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension1")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Saisie")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RabaisNet")
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurAchat")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsPréparation")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsFabrication")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TempsMontage")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixRégie")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixHeure")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixMetré")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixFixe")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FacteurMatériel")
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance81 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance82 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance83 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance84 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance85 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance86 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recalcule tous les Prix Brut", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez une dimension", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Définir/Forcer une dimension lors du calcul des Prix", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Définir/Forcer le No de Tabelle lors du calcul des Prix", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Sélectionnez une Tabelle", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("No EDV correspondant à une Dimension", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Recalcule tous les Prix Brut", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Additionner un prix pour les Articles qui n'ont pas de Prix", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance95 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance96 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance97 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Additionner un prix pour les Articles qui n'ont pas de Prix", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance98 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance99 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Défini les valeurs par défaut pour le Tarif en cours", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance100 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance101 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance102 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance103 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance104 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance105 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance106 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance107 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton("BtnListTarif")
        Dim Appearance108 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand8 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("TblListCatalogue", -1)
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Information")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DataBaseName")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarif")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("URL")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdList")
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdYear")
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Loaded")
        Dim Appearance109 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance110 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance111 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance112 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance113 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance114 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance115 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance116 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance117 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance118 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance119 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance120 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CFCatalogue))
        Dim UltraStatusPanel12 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance121 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance122 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance123 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel()
        Dim Appearance124 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TbReference = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GridArticlePrix = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraCalcManager1 = New Infragistics.Win.UltraWinCalcManager.UltraCalcManager(Me.components)
        Me.MnuStripCommun = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CtxActualise = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep0 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CtxSelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CtxSelNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.BdsTexteToPrix = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTarifToTexte = New System.Windows.Forms.BindingSource(Me.components)
        Me.BdsTarif = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ds_Catalogue = New TelreNex.DsCatalogue()
        Me.OptListe = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.CbTarifToTabelles = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.OptMultiLine = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.DpdUnité = New Infragistics.Win.UltraWinGrid.UltraDropDown()
        Me.DpdDimension = New Infragistics.Win.UltraWinGrid.UltraDropDown()
        Me.BdsTarifToDimension = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnActualiseTarif = New Infragistics.Win.Misc.UltraButton()
        Me.GridArticleTexte = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TbMatériel = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GrpDétail = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CkArticlePercent = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.LblDésignation = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDésignation = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblLibellé = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpLibellé = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BdnTarifToTexte = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BdnAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BdnDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BdnSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.BdnEscItem = New System.Windows.Forms.ToolStripButton()
        Me.CbUnité = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.LblUnité = New Infragistics.Win.Misc.UltraLabel()
        Me.LblTarifCAN = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpTarifCAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblNoCAN = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpNoCAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblNoFabriquant = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpNoFabriquant = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblNoArticle = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpNoArticle = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.GridArticleDétailPrix = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.GrpRecalculePrix = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbTarifToDimension = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.CkSetEDV = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CkSetNoTabelle = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.CbRecalculePrix = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChpRecalculePrix_NoEDV = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BtnRecalculePrix = New Infragistics.Win.Misc.UltraButton()
        Me.GrpAddPrix = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbTabelleAddPrix = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ChpNoEDV = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.LblNoEDV = New Infragistics.Win.Misc.UltraLabel()
        Me.BtnAddPrix = New Infragistics.Win.Misc.UltraButton()
        Me.LblListTabelle = New Infragistics.Win.Misc.UltraLabel()
        Me.GrpOptions = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbDefNoTabelle = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.BdsTarifToSettings = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChpDefNoEDV = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ChpDefNoUnité = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LblDefNoUnité = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDefNoEDV = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDefNoTabelle = New Infragistics.Win.Misc.UltraLabel()
        Me.LblDefTarifCAN = New Infragistics.Win.Misc.UltraLabel()
        Me.ChpDefTarifCAN = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.BdsTabelles = New System.Windows.Forms.BindingSource(Me.components)
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Tab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.GrpEntête = New Infragistics.Win.Misc.UltraGroupBox()
        Me.CbTarif = New Infragistics.Win.UltraWinGrid.UltraCombo()
        Me.BtnOK = New Infragistics.Win.Misc.UltraButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.MnuNewCatalogue = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuNewTarif = New System.Windows.Forms.ToolStripButton()
        Me.MnuDeleteTarif = New System.Windows.Forms.ToolStripButton()
        Me.MnuSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuDlgUnité = New System.Windows.Forms.ToolStripButton()
        Me.MnuDlgDimension = New System.Windows.Forms.ToolStripButton()
        Me.MnuDlgTabelles = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuSaveColumnChooser = New System.Windows.Forms.ToolStripButton()
        Me.MnuClearGridFilter = New System.Windows.Forms.ToolStripButton()
        Me.BtnAnnuler = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager1 = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.DaArticleTarif = New TelreNex.DsCatalogueTableAdapters.Article_TarifsTableAdapter()
        Me.DaArticleTexte = New TelreNex.DsCatalogueTableAdapters.Article_TexteTableAdapter()
        Me.DaArticlePrix = New TelreNex.DsCatalogueTableAdapters.Article_PrixTableAdapter()
        Me.DaArticleUnité = New TelreNex.DsCatalogueTableAdapters.Article_UnitéTableAdapter()
        Me.DaArticleDimension = New TelreNex.DsCatalogueTableAdapters.Article_DimensionTableAdapter()
        Me.DaArticleTabelles = New TelreNex.DsCatalogueTableAdapters.Article_TabellesTableAdapter()
        Me.DaArticleTarifsSettings = New TelreNex.DsCatalogueTableAdapters.Article_Tarifs_SettingsTableAdapter()
        LblTarif = New Infragistics.Win.Misc.UltraLabel()
        Me.TbReference.SuspendLayout()
        CType(Me.GridArticlePrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuStripCommun.SuspendLayout()
        CType(Me.BdsTexteToPrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptListe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbTarifToTabelles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptMultiLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DpdUnité, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DpdDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarifToDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridArticleTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbMatériel.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.GrpDétail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpDétail.SuspendLayout()
        CType(Me.CkArticlePercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpLibellé, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdnTarifToTexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BdnTarifToTexte.SuspendLayout()
        CType(Me.CbUnité, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpTarifCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoFabriquant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoArticle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridArticleDétailPrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.GrpRecalculePrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpRecalculePrix.SuspendLayout()
        CType(Me.CbTarifToDimension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkSetEDV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CkSetNoTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbRecalculePrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpRecalculePrix_NoEDV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpAddPrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAddPrix.SuspendLayout()
        CType(Me.CbTabelleAddPrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpNoEDV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpOptions.SuspendLayout()
        CType(Me.CbDefNoTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTarifToSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDefNoEDV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDefNoUnité, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChpDefTarifCAN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BdsTabelles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        CType(Me.GrpEntête, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpEntête.SuspendLayout()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTarif
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.TextVAlignAsString = "Middle"
        LblTarif.Appearance = Appearance1
        LblTarif.BackColorInternal = System.Drawing.Color.Transparent
        LblTarif.Location = New System.Drawing.Point(5, 28)
        LblTarif.Name = "LblTarif"
        LblTarif.Size = New System.Drawing.Size(82, 20)
        LblTarif.TabIndex = 0
        LblTarif.Text = "Tarif :...."
        '
        'TbReference
        '
        Me.TbReference.Controls.Add(Me.GridArticlePrix)
        Me.TbReference.Controls.Add(Me.OptListe)
        Me.TbReference.Controls.Add(Me.CbTarifToTabelles)
        Me.TbReference.Controls.Add(Me.OptMultiLine)
        Me.TbReference.Controls.Add(Me.DpdUnité)
        Me.TbReference.Controls.Add(Me.DpdDimension)
        Me.TbReference.Controls.Add(Me.BtnActualiseTarif)
        Me.TbReference.Controls.Add(Me.GridArticleTexte)
        Me.TbReference.Location = New System.Drawing.Point(2, 24)
        Me.TbReference.Name = "TbReference"
        Me.TbReference.Size = New System.Drawing.Size(862, 390)
        '
        'GridArticlePrix
        '
        Me.GridArticlePrix.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridArticlePrix.CalcManager = Me.UltraCalcManager1
        Me.GridArticlePrix.ContextMenuStrip = Me.MnuStripCommun
        Me.GridArticlePrix.DataSource = Me.BdsTexteToPrix
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticlePrix.DisplayLayout.Appearance = Appearance2
        Me.GridArticlePrix.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn2.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn7.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn10.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn12.Header.VisiblePosition = 12
        UltraGridColumn13.Header.VisiblePosition = 13
        UltraGridColumn14.Header.VisiblePosition = 14
        UltraGridColumn15.Header.VisiblePosition = 15
        UltraGridColumn16.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn16.Header.VisiblePosition = 16
        UltraGridColumn17.Header.VisiblePosition = 17
        UltraGridColumn18.Header.VisiblePosition = 18
        UltraGridColumn19.Header.VisiblePosition = 19
        UltraGridColumn20.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn20.Header.VisiblePosition = 20
        UltraGridColumn21.Header.VisiblePosition = 21
        UltraGridColumn22.Header.VisiblePosition = 22
        UltraGridColumn23.Header.VisiblePosition = 11
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23})
        UltraGridBand1.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridArticlePrix.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridArticlePrix.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridArticlePrix.DisplayLayout.CaptionAppearance = Appearance3
        Me.GridArticlePrix.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance4.ForeColor = System.Drawing.Color.Red
        Me.GridArticlePrix.DisplayLayout.Override.ActiveRowAppearance = Appearance4
        Me.GridArticlePrix.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridArticlePrix.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticlePrix.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridArticlePrix.DisplayLayout.Override.EditCellAppearance = Appearance5
        Me.GridArticlePrix.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridArticlePrix.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticlePrix.DisplayLayout.Override.RowAlternateAppearance = Appearance6
        Me.GridArticlePrix.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.GridArticlePrix.DisplayLayout.Override.SelectedRowAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Me.GridArticlePrix.DisplayLayout.Override.SummaryFooterAppearance = Appearance8
        Me.GridArticlePrix.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.Color.White
        Appearance9.BorderColor = System.Drawing.Color.Red
        Me.GridArticlePrix.DisplayLayout.Override.SummaryValueAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridArticlePrix.DisplayLayout.Override.TemplateAddRowAppearance = Appearance10
        Me.GridArticlePrix.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridArticlePrix.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridArticlePrix.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridArticlePrix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridArticlePrix.Location = New System.Drawing.Point(401, 138)
        Me.GridArticlePrix.Name = "GridArticlePrix"
        Me.GridArticlePrix.Size = New System.Drawing.Size(289, 229)
        Me.GridArticlePrix.TabIndex = 1
        Me.GridArticlePrix.Text = "Liste des Prix"
        '
        'UltraCalcManager1
        '
        Me.UltraCalcManager1.ContainingControl = Me
        '
        'MnuStripCommun
        '
        Me.MnuStripCommun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CtxActualise, Me.CtxSep0, Me.CtxNew, Me.CtxDel, Me.CtxSep1, Me.CtxSelAll, Me.CtxSelNone})
        Me.MnuStripCommun.Name = "MnuStripCommun"
        Me.MnuStripCommun.Size = New System.Drawing.Size(168, 126)
        '
        'CtxActualise
        '
        Me.CtxActualise.Name = "CtxActualise"
        Me.CtxActualise.Size = New System.Drawing.Size(167, 22)
        Me.CtxActualise.Text = "Actualise"
        '
        'CtxSep0
        '
        Me.CtxSep0.Name = "CtxSep0"
        Me.CtxSep0.Size = New System.Drawing.Size(164, 6)
        '
        'CtxNew
        '
        Me.CtxNew.Image = CType(resources.GetObject("CtxNew.Image"), System.Drawing.Image)
        Me.CtxNew.Name = "CtxNew"
        Me.CtxNew.Size = New System.Drawing.Size(167, 22)
        Me.CtxNew.Text = "Nouveau"
        '
        'CtxDel
        '
        Me.CtxDel.Image = CType(resources.GetObject("CtxDel.Image"), System.Drawing.Image)
        Me.CtxDel.Name = "CtxDel"
        Me.CtxDel.Size = New System.Drawing.Size(167, 22)
        Me.CtxDel.Text = "Supprimer"
        '
        'CtxSep1
        '
        Me.CtxSep1.Name = "CtxSep1"
        Me.CtxSep1.Size = New System.Drawing.Size(164, 6)
        '
        'CtxSelAll
        '
        Me.CtxSelAll.Name = "CtxSelAll"
        Me.CtxSelAll.Size = New System.Drawing.Size(167, 22)
        Me.CtxSelAll.Text = "Sélectionner Tout"
        '
        'CtxSelNone
        '
        Me.CtxSelNone.Name = "CtxSelNone"
        Me.CtxSelNone.Size = New System.Drawing.Size(167, 22)
        Me.CtxSelNone.Text = "Aucune Sélection"
        '
        'BdsTarif
        '
        Me.BdsTarif.AllowNew = True
        Me.BdsTarif.DataMember = "Article Tarifs"
        Me.BdsTarif.DataSource = Me.Ds_Catalogue
        '
        'BdsTarifToTexte
        '
        Me.BdsTarifToTexte.AllowNew = True
        Me.BdsTarifToTexte.DataSource = Me.BdsTarif
        Me.BdsTarifToTexte.DataMember = "TarifToTexte"
        '
        'BdsTexteToPrix
        '
        Me.BdsTexteToPrix.DataSource = Me.BdsTarifToTexte
        Me.BdsTexteToPrix.DataMember = "TexteToPrix"
        '
        'Ds_Catalogue
        '
        Me.Ds_Catalogue.DataSetName = "DsCatalogue"
        Me.Ds_Catalogue.Locale = New System.Globalization.CultureInfo("")
        Me.Ds_Catalogue.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OptListe
        '
        Me.OptListe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptListe.BackColor = System.Drawing.Color.Transparent
        Me.OptListe.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptListe.CheckedIndex = 0
        Me.OptListe.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem3.DataValue = 0
        ValueListItem3.DisplayText = "Article + Prix"
        ValueListItem4.DataValue = 1
        ValueListItem4.DisplayText = "Article"
        ValueListItem5.DataValue = 2
        ValueListItem5.DisplayText = "Prix"
        Me.OptListe.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem3, ValueListItem4, ValueListItem5})
        Me.OptListe.ItemSpacingHorizontal = 3
        Me.OptListe.ItemSpacingVertical = 3
        Me.OptListe.Location = New System.Drawing.Point(739, 69)
        Me.OptListe.Name = "OptListe"
        Me.OptListe.Size = New System.Drawing.Size(120, 63)
        Me.OptListe.TabIndex = 3
        Me.OptListe.Text = "Article + Prix"
        '
        'CbTarifToTabelles
        '
        Me.CbTarifToTabelles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.TextHAlignAsString = "Right"
        Me.CbTarifToTabelles.Appearance = Appearance11
        EditorButton4.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        EditorButton4.Key = "BtnSetTabelles"
        Me.CbTarifToTabelles.ButtonsLeft.Add(EditorButton4)
        Me.CbTarifToTabelles.DataMember = "TarifToTabelles"
        Me.CbTarifToTabelles.DataSource = Me.BdsTarif
        Me.CbTarifToTabelles.DisplayMember = "NoTabelle"
        Me.CbTarifToTabelles.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbTarifToTabelles.LimitToList = True
        Me.CbTarifToTabelles.Location = New System.Drawing.Point(739, 138)
        Me.CbTarifToTabelles.MaxDropDownItems = 20
        Me.CbTarifToTabelles.Name = "CbTarifToTabelles"
        Me.CbTarifToTabelles.Nullable = False
        Me.CbTarifToTabelles.NullText = "1"
        Me.CbTarifToTabelles.Size = New System.Drawing.Size(120, 21)
        Me.CbTarifToTabelles.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbTarifToTabelles.TabIndex = 4
        Me.CbTarifToTabelles.ValueMember = "NoTabelle"
        Me.CbTarifToTabelles.Visible = False
        '
        'OptMultiLine
        '
        Me.OptMultiLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptMultiLine.BackColor = System.Drawing.Color.Transparent
        Me.OptMultiLine.BackColorInternal = System.Drawing.Color.Transparent
        Me.OptMultiLine.Checked = True
        Me.OptMultiLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OptMultiLine.Location = New System.Drawing.Point(739, 45)
        Me.OptMultiLine.Name = "OptMultiLine"
        Me.OptMultiLine.Size = New System.Drawing.Size(120, 18)
        Me.OptMultiLine.TabIndex = 2
        Me.OptMultiLine.Text = "Multiligne"
        '
        'DpdUnité
        '
        Me.DpdUnité.CalcManager = Me.UltraCalcManager1
        Me.DpdUnité.DataMember = "Article Unité"
        Me.DpdUnité.DataSource = Me.Ds_Catalogue
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.DpdUnité.DisplayLayout.Appearance = Appearance12
        UltraGridColumn24.Header.VisiblePosition = 0
        UltraGridColumn25.Header.VisiblePosition = 1
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn24, UltraGridColumn25})
        Me.DpdUnité.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.DpdUnité.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DpdUnité.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance13.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.SystemColors.Window
        Me.DpdUnité.DisplayLayout.GroupByBox.Appearance = Appearance13
        Appearance14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DpdUnité.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance14
        Me.DpdUnité.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance15.BackColor2 = System.Drawing.SystemColors.Control
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DpdUnité.DisplayLayout.GroupByBox.PromptAppearance = Appearance15
        Me.DpdUnité.DisplayLayout.MaxColScrollRegions = 1
        Me.DpdUnité.DisplayLayout.MaxRowScrollRegions = 1
        Appearance16.BackColor = System.Drawing.SystemColors.Window
        Appearance16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DpdUnité.DisplayLayout.Override.ActiveCellAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.SystemColors.Highlight
        Appearance17.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DpdUnité.DisplayLayout.Override.ActiveRowAppearance = Appearance17
        Me.DpdUnité.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DpdUnité.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.DpdUnité.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.Silver
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DpdUnité.DisplayLayout.Override.CellAppearance = Appearance19
        Me.DpdUnité.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.DpdUnité.DisplayLayout.Override.CellPadding = 0
        Appearance20.BackColor = System.Drawing.SystemColors.Control
        Appearance20.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance20.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance20.BorderColor = System.Drawing.SystemColors.Window
        Me.DpdUnité.DisplayLayout.Override.GroupByRowAppearance = Appearance20
        Appearance21.TextHAlignAsString = "Left"
        Me.DpdUnité.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.DpdUnité.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.DpdUnité.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DpdUnité.DisplayLayout.Override.RowAlternateAppearance = Appearance22
        Appearance23.BackColor = System.Drawing.SystemColors.Window
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.DpdUnité.DisplayLayout.Override.RowAppearance = Appearance23
        Me.DpdUnité.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DpdUnité.DisplayLayout.Override.SelectedRowAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DpdUnité.DisplayLayout.Override.TemplateAddRowAppearance = Appearance25
        Me.DpdUnité.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DpdUnité.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DpdUnité.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.DpdUnité.DisplayMember = "Unité"
        Me.DpdUnité.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpdUnité.Location = New System.Drawing.Point(19, 182)
        Me.DpdUnité.MaxDropDownItems = 20
        Me.DpdUnité.Name = "DpdUnité"
        Me.DpdUnité.Size = New System.Drawing.Size(102, 100)
        Me.DpdUnité.TabIndex = 2
        Me.DpdUnité.Text = "Liste Unité"
        Me.DpdUnité.ValueMember = "Unité"
        Me.DpdUnité.Visible = False
        '
        'DpdDimension
        '
        Me.DpdDimension.CalcManager = Me.UltraCalcManager1
        Me.DpdDimension.DataSource = Me.BdsTarifToDimension
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.DpdDimension.DisplayLayout.Appearance = Appearance26
        Me.DpdDimension.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn26.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn26.Header.VisiblePosition = 0
        UltraGridColumn26.Hidden = True
        UltraGridColumn27.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn27.Header.VisiblePosition = 1
        UltraGridColumn28.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn28.Header.VisiblePosition = 2
        UltraGridColumn29.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn29.Header.VisiblePosition = 3
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29})
        Me.DpdDimension.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.DpdDimension.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.DpdDimension.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance27.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.DpdDimension.DisplayLayout.GroupByBox.Appearance = Appearance27
        Appearance28.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DpdDimension.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance28
        Me.DpdDimension.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance29.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance29.BackColor2 = System.Drawing.SystemColors.Control
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance29.ForeColor = System.Drawing.SystemColors.GrayText
        Me.DpdDimension.DisplayLayout.GroupByBox.PromptAppearance = Appearance29
        Me.DpdDimension.DisplayLayout.MaxColScrollRegions = 1
        Me.DpdDimension.DisplayLayout.MaxRowScrollRegions = 1
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Appearance30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DpdDimension.DisplayLayout.Override.ActiveCellAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.SystemColors.Highlight
        Appearance31.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.DpdDimension.DisplayLayout.Override.ActiveRowAppearance = Appearance31
        Me.DpdDimension.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.DpdDimension.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.DpdDimension.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.DpdDimension.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.DpdDimension.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance32.BackColor = System.Drawing.SystemColors.Window
        Me.DpdDimension.DisplayLayout.Override.CardAreaAppearance = Appearance32
        Appearance33.BorderColor = System.Drawing.Color.Silver
        Appearance33.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.DpdDimension.DisplayLayout.Override.CellAppearance = Appearance33
        Me.DpdDimension.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.DpdDimension.DisplayLayout.Override.CellPadding = 0
        Me.DpdDimension.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Appearance34.BackColor = System.Drawing.SystemColors.Control
        Appearance34.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance34.BorderColor = System.Drawing.SystemColors.Window
        Me.DpdDimension.DisplayLayout.Override.GroupByRowAppearance = Appearance34
        Appearance35.TextHAlignAsString = "Left"
        Me.DpdDimension.DisplayLayout.Override.HeaderAppearance = Appearance35
        Me.DpdDimension.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.DpdDimension.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance36.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DpdDimension.DisplayLayout.Override.RowAlternateAppearance = Appearance36
        Appearance37.BackColor = System.Drawing.SystemColors.Window
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Me.DpdDimension.DisplayLayout.Override.RowAppearance = Appearance37
        Me.DpdDimension.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance38.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DpdDimension.DisplayLayout.Override.SelectedRowAppearance = Appearance38
        Me.DpdDimension.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.DpdDimension.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.DpdDimension.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance39.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DpdDimension.DisplayLayout.Override.TemplateAddRowAppearance = Appearance39
        Me.DpdDimension.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.DpdDimension.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.DpdDimension.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.DpdDimension.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.DpdDimension.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.DpdDimension.DisplayMember = "Dimension"
        Me.DpdDimension.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DpdDimension.Location = New System.Drawing.Point(127, 183)
        Me.DpdDimension.MaxDropDownItems = 20
        Me.DpdDimension.Name = "DpdDimension"
        Me.DpdDimension.Size = New System.Drawing.Size(102, 99)
        Me.DpdDimension.TabIndex = 3
        Me.DpdDimension.Text = "UltraDropDown1"
        Me.DpdDimension.ValueMember = "Dimension"
        Me.DpdDimension.Visible = False
        '
        'BdsTarifToDimension
        '
        Me.BdsTarifToDimension.AllowNew = True
        Me.BdsTarifToDimension.DataSource = Me.BdsTarif
        Me.BdsTarifToDimension.DataMember = "TarifToDimension"
        '
        'BtnActualiseTarif
        '
        Me.BtnActualiseTarif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.BtnActualiseTarif.Appearance = Appearance40
        Me.BtnActualiseTarif.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Me.BtnActualiseTarif.Location = New System.Drawing.Point(739, 3)
        Me.BtnActualiseTarif.Name = "BtnActualiseTarif"
        Me.BtnActualiseTarif.Size = New System.Drawing.Size(120, 34)
        Me.BtnActualiseTarif.TabIndex = 1
        Me.BtnActualiseTarif.Text = "A&ctualise"
        '
        'GridArticleTexte
        '
        Me.GridArticleTexte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridArticleTexte.CalcManager = Me.UltraCalcManager1
        Me.GridArticleTexte.ContextMenuStrip = Me.MnuStripCommun
        Me.GridArticleTexte.DataSource = Me.BdsTarifToTexte
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticleTexte.DisplayLayout.Appearance = Appearance41
        Me.GridArticleTexte.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn30.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn30.Header.VisiblePosition = 0
        UltraGridColumn30.LockedWidth = True
        UltraGridColumn31.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn31.Header.Caption = "No Article"
        UltraGridColumn31.Header.VisiblePosition = 1
        UltraGridColumn32.Header.Caption = "Tarif SSIV"
        UltraGridColumn32.Header.VisiblePosition = 2
        UltraGridColumn33.Header.Caption = "No SSIV"
        UltraGridColumn33.Header.VisiblePosition = 3
        UltraGridColumn34.Header.Caption = "EDV SSIV"
        UltraGridColumn34.Header.VisiblePosition = 4
        UltraGridColumn35.Header.Caption = "Tarif CAN"
        UltraGridColumn35.Header.VisiblePosition = 5
        UltraGridColumn36.Header.Caption = "No CAN"
        UltraGridColumn36.Header.VisiblePosition = 6
        UltraGridColumn37.Header.Caption = "No Fabriquant"
        UltraGridColumn37.Header.VisiblePosition = 7
        UltraGridColumn38.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn38.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn38.Header.VisiblePosition = 8
        UltraGridColumn39.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn39.Header.VisiblePosition = 9
        UltraGridColumn40.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn40.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn40.Header.VisiblePosition = 10
        UltraGridColumn40.LockedWidth = True
        UltraGridColumn40.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownValidate
        UltraGridColumn41.Header.Caption = "Indice 1"
        UltraGridColumn41.Header.VisiblePosition = 11
        UltraGridColumn42.Header.Caption = "Indice 2"
        UltraGridColumn42.Header.VisiblePosition = 12
        UltraGridColumn43.Header.Caption = "Indice 3"
        UltraGridColumn43.Header.VisiblePosition = 13
        UltraGridColumn44.Header.Caption = "Article Pourcent"
        UltraGridColumn44.Header.VisiblePosition = 14
        UltraGridColumn45.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn45.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn45.Header.VisiblePosition = 15
        UltraGridColumn45.LockedWidth = True
        UltraGridColumn46.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn46.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn46.Header.VisiblePosition = 16
        UltraGridColumn46.LockedWidth = True
        UltraGridColumn47.Header.Caption = "No USGBS"
        UltraGridColumn47.Header.VisiblePosition = 17
        UltraGridColumn47.Hidden = True
        UltraGridColumn48.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn48.Header.Caption = "No ST"
        UltraGridColumn48.Header.VisiblePosition = 18
        UltraGridColumn48.Hidden = True
        UltraGridColumn49.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn49.Header.VisiblePosition = 19
        UltraGridColumn49.Hidden = True
        UltraGridColumn50.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn50.Header.VisiblePosition = 20
        UltraGridColumn50.Hidden = True
        UltraGridColumn51.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn51.Header.Caption = "Genre Matériel"
        UltraGridColumn51.Header.VisiblePosition = 21
        UltraGridColumn51.Hidden = True
        UltraGridColumn52.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn52.Header.VisiblePosition = 22
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48, UltraGridColumn49, UltraGridColumn50, UltraGridColumn51, UltraGridColumn52})
        UltraGridBand4.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        UltraGridColumn53.Header.VisiblePosition = 0
        UltraGridColumn54.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn54.Header.VisiblePosition = 1
        UltraGridColumn55.Header.VisiblePosition = 2
        UltraGridColumn56.Header.VisiblePosition = 3
        UltraGridColumn57.Header.VisiblePosition = 4
        UltraGridColumn58.Header.VisiblePosition = 6
        UltraGridColumn59.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn59.Header.VisiblePosition = 5
        UltraGridColumn60.Header.VisiblePosition = 7
        UltraGridColumn61.Header.VisiblePosition = 8
        UltraGridColumn62.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn62.Header.VisiblePosition = 10
        UltraGridColumn63.Header.VisiblePosition = 9
        UltraGridColumn64.Header.VisiblePosition = 12
        UltraGridColumn65.Header.VisiblePosition = 13
        UltraGridColumn66.Header.VisiblePosition = 14
        UltraGridColumn67.Header.VisiblePosition = 15
        UltraGridColumn68.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn68.Header.VisiblePosition = 16
        UltraGridColumn69.Header.VisiblePosition = 17
        UltraGridColumn70.Header.VisiblePosition = 18
        UltraGridColumn71.Header.VisiblePosition = 19
        UltraGridColumn72.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn72.Header.VisiblePosition = 20
        UltraGridColumn73.Header.VisiblePosition = 21
        UltraGridColumn74.Header.VisiblePosition = 22
        UltraGridColumn75.Header.VisiblePosition = 11
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn53, UltraGridColumn54, UltraGridColumn55, UltraGridColumn56, UltraGridColumn57, UltraGridColumn58, UltraGridColumn59, UltraGridColumn60, UltraGridColumn61, UltraGridColumn62, UltraGridColumn63, UltraGridColumn64, UltraGridColumn65, UltraGridColumn66, UltraGridColumn67, UltraGridColumn68, UltraGridColumn69, UltraGridColumn70, UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75})
        UltraGridBand5.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridArticleTexte.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridArticleTexte.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.GridArticleTexte.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance42.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridArticleTexte.DisplayLayout.CaptionAppearance = Appearance42
        Me.GridArticleTexte.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance43.ForeColor = System.Drawing.Color.Red
        Me.GridArticleTexte.DisplayLayout.Override.ActiveRowAppearance = Appearance43
        Me.GridArticleTexte.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridArticleTexte.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticleTexte.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridArticleTexte.DisplayLayout.Override.EditCellAppearance = Appearance44
        Me.GridArticleTexte.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridArticleTexte.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance45.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticleTexte.DisplayLayout.Override.RowAlternateAppearance = Appearance45
        Me.GridArticleTexte.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Appearance46.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance46.ForeColor = System.Drawing.Color.White
        Me.GridArticleTexte.DisplayLayout.Override.SelectedRowAppearance = Appearance46
        Appearance47.BackColor = System.Drawing.Color.White
        Appearance47.BorderColor = System.Drawing.Color.DarkGray
        Me.GridArticleTexte.DisplayLayout.Override.SummaryFooterAppearance = Appearance47
        Me.GridArticleTexte.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance48.BackColor = System.Drawing.Color.White
        Appearance48.BorderColor = System.Drawing.Color.Red
        Me.GridArticleTexte.DisplayLayout.Override.SummaryValueAppearance = Appearance48
        Appearance49.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridArticleTexte.DisplayLayout.Override.TemplateAddRowAppearance = Appearance49
        Me.GridArticleTexte.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridArticleTexte.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridArticleTexte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridArticleTexte.Location = New System.Drawing.Point(3, 5)
        Me.GridArticleTexte.Name = "GridArticleTexte"
        Me.GridArticleTexte.Size = New System.Drawing.Size(732, 382)
        Me.GridArticleTexte.TabIndex = 0
        Me.GridArticleTexte.Text = "Liste des Articles"
        Me.GridArticleTexte.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnCellChange
        '
        'TbMatériel
        '
        Me.TbMatériel.Controls.Add(Me.SplitContainer1)
        Me.TbMatériel.Location = New System.Drawing.Point(-10000, -10000)
        Me.TbMatériel.Name = "TbMatériel"
        Me.TbMatériel.Size = New System.Drawing.Size(862, 390)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GrpDétail)
        Me.SplitContainer1.Panel1MinSize = 220
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GridArticleDétailPrix)
        Me.SplitContainer1.Panel2MinSize = 120
        Me.SplitContainer1.Size = New System.Drawing.Size(862, 390)
        Me.SplitContainer1.SplitterDistance = 262
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 0
        '
        'GrpDétail
        '
        Appearance50.BackColor = System.Drawing.Color.Transparent
        Me.GrpDétail.Appearance = Appearance50
        Me.GrpDétail.BackColorInternal = System.Drawing.Color.Transparent
        Appearance51.BackColor = System.Drawing.Color.Transparent
        Me.GrpDétail.ContentAreaAppearance = Appearance51
        Me.GrpDétail.Controls.Add(Me.CkArticlePercent)
        Me.GrpDétail.Controls.Add(Me.SplitContainer)
        Me.GrpDétail.Controls.Add(Me.BdnTarifToTexte)
        Me.GrpDétail.Controls.Add(Me.CbUnité)
        Me.GrpDétail.Controls.Add(Me.LblUnité)
        Me.GrpDétail.Controls.Add(Me.LblTarifCAN)
        Me.GrpDétail.Controls.Add(Me.ChpTarifCAN)
        Me.GrpDétail.Controls.Add(Me.LblNoCAN)
        Me.GrpDétail.Controls.Add(Me.ChpNoCAN)
        Me.GrpDétail.Controls.Add(Me.LblNoFabriquant)
        Me.GrpDétail.Controls.Add(Me.ChpNoFabriquant)
        Me.GrpDétail.Controls.Add(Me.LblNoArticle)
        Me.GrpDétail.Controls.Add(Me.ChpNoArticle)
        Me.GrpDétail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpDétail.Location = New System.Drawing.Point(0, 0)
        Me.GrpDétail.MinimumSize = New System.Drawing.Size(0, 200)
        Me.GrpDétail.Name = "GrpDétail"
        Me.GrpDétail.Size = New System.Drawing.Size(862, 262)
        Me.GrpDétail.TabIndex = 0
        Me.GrpDétail.Text = "Détail Article"
        Me.GrpDétail.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CkArticlePercent
        '
        Me.CkArticlePercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkArticlePercent.DataBindings.Add(New System.Windows.Forms.Binding("CheckedValue", Me.BdsTarifToTexte, "ArticlePourcent", True))
        Me.CkArticlePercent.Location = New System.Drawing.Point(735, 88)
        Me.CkArticlePercent.Name = "CkArticlePercent"
        Me.CkArticlePercent.Size = New System.Drawing.Size(112, 17)
        Me.CkArticlePercent.TabIndex = 0
        Me.CkArticlePercent.Text = "Article pourcent"
        '
        'SplitContainer
        '
        Me.SplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer.Location = New System.Drawing.Point(15, 115)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.LblDésignation)
        Me.SplitContainer.Panel1.Controls.Add(Me.ChpDésignation)
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.Controls.Add(Me.LblLibellé)
        Me.SplitContainer.Panel2.Controls.Add(Me.ChpLibellé)
        Me.SplitContainer.Size = New System.Drawing.Size(832, 107)
        Me.SplitContainer.SplitterDistance = 46
        Me.SplitContainer.SplitterWidth = 5
        Me.SplitContainer.TabIndex = 17
        '
        'LblDésignation
        '
        Appearance52.BackColor = System.Drawing.Color.Transparent
        Appearance52.TextVAlignAsString = "Middle"
        Me.LblDésignation.Appearance = Appearance52
        Me.LblDésignation.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDésignation.Location = New System.Drawing.Point(0, 1)
        Me.LblDésignation.Name = "LblDésignation"
        Me.LblDésignation.Size = New System.Drawing.Size(100, 20)
        Me.LblDésignation.TabIndex = 0
        Me.LblDésignation.Text = "Désignation"
        '
        'ChpDésignation
        '
        Me.ChpDésignation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpDésignation.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "Désignation", True))
        Me.ChpDésignation.Location = New System.Drawing.Point(105, 1)
        Me.ChpDésignation.Multiline = True
        Me.ChpDésignation.Name = "ChpDésignation"
        Me.ChpDésignation.Size = New System.Drawing.Size(727, 42)
        Me.ChpDésignation.TabIndex = 1
        '
        'LblLibellé
        '
        Appearance53.BackColor = System.Drawing.Color.Transparent
        Appearance53.TextVAlignAsString = "Middle"
        Me.LblLibellé.Appearance = Appearance53
        Me.LblLibellé.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblLibellé.Location = New System.Drawing.Point(0, 2)
        Me.LblLibellé.Name = "LblLibellé"
        Me.LblLibellé.Size = New System.Drawing.Size(100, 20)
        Me.LblLibellé.TabIndex = 0
        Me.LblLibellé.Text = "Libellé"
        '
        'ChpLibellé
        '
        Me.ChpLibellé.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpLibellé.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "Libellé", True))
        Me.ChpLibellé.Location = New System.Drawing.Point(105, 2)
        Me.ChpLibellé.Multiline = True
        Me.ChpLibellé.Name = "ChpLibellé"
        Me.ChpLibellé.Size = New System.Drawing.Size(727, 41)
        Me.ChpLibellé.TabIndex = 1
        '
        'BdnTarifToTexte
        '
        Me.BdnTarifToTexte.AddNewItem = Me.BdnAddNewItem
        Me.BdnTarifToTexte.BindingSource = Me.BdsTarifToTexte
        Me.BdnTarifToTexte.CountItem = Me.BindingNavigatorCountItem
        Me.BdnTarifToTexte.DeleteItem = Me.BdnDeleteItem
        Me.BdnTarifToTexte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BdnAddNewItem, Me.BdnDeleteItem, Me.BdnSaveItem, Me.BdnEscItem})
        Me.BdnTarifToTexte.Location = New System.Drawing.Point(2, 18)
        Me.BdnTarifToTexte.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BdnTarifToTexte.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BdnTarifToTexte.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BdnTarifToTexte.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BdnTarifToTexte.Name = "BdnTarifToTexte"
        Me.BdnTarifToTexte.PositionItem = Me.BindingNavigatorPositionItem
        Me.BdnTarifToTexte.Size = New System.Drawing.Size(858, 25)
        Me.BdnTarifToTexte.TabIndex = 0
        Me.BdnTarifToTexte.Text = "BindingNavigator1"
        '
        'BdnAddNewItem
        '
        Me.BdnAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnAddNewItem.Image = CType(resources.GetObject("BdnAddNewItem.Image"), System.Drawing.Image)
        Me.BdnAddNewItem.Name = "BdnAddNewItem"
        Me.BdnAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BdnAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnAddNewItem.Text = "Ajouter nouveau"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(37, 22)
        Me.BindingNavigatorCountItem.Text = "de {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Nombre total d'éléments"
        '
        'BdnDeleteItem
        '
        Me.BdnDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnDeleteItem.Image = CType(resources.GetObject("BdnDeleteItem.Image"), System.Drawing.Image)
        Me.BdnDeleteItem.Name = "BdnDeleteItem"
        Me.BdnDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BdnDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnDeleteItem.Text = "Supprimer"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Placer en premier"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Déplacer vers le haut"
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
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Déplacer vers le bas"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Placer en dernier"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BdnSaveItem
        '
        Me.BdnSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnSaveItem.Enabled = False
        Me.BdnSaveItem.Image = CType(resources.GetObject("BdnSaveItem.Image"), System.Drawing.Image)
        Me.BdnSaveItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnSaveItem.Name = "BdnSaveItem"
        Me.BdnSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnSaveItem.Text = "Enregistrer"
        Me.BdnSaveItem.ToolTipText = "Enregistre"
        '
        'BdnEscItem
        '
        Me.BdnEscItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BdnEscItem.Enabled = False
        Me.BdnEscItem.Image = CType(resources.GetObject("BdnEscItem.Image"), System.Drawing.Image)
        Me.BdnEscItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BdnEscItem.Name = "BdnEscItem"
        Me.BdnEscItem.Size = New System.Drawing.Size(23, 22)
        Me.BdnEscItem.Text = "Annuler"
        Me.BdnEscItem.ToolTipText = "Annuler"
        '
        'CbUnité
        '
        Me.CbUnité.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        EditorButton5.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        EditorButton5.Key = "BtnListUnité"
        Me.CbUnité.ButtonsLeft.Add(EditorButton5)
        Me.CbUnité.CalcManager = Me.UltraCalcManager1
        Me.CbUnité.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "Unité", True))
        Me.CbUnité.DataMember = "Article Unité"
        Me.CbUnité.DataSource = Me.Ds_Catalogue
        Appearance54.BackColor = System.Drawing.SystemColors.Window
        Appearance54.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbUnité.DisplayLayout.Appearance = Appearance54
        UltraGridColumn76.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn76.Header.VisiblePosition = 0
        UltraGridColumn77.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn77.Header.VisiblePosition = 1
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn76, UltraGridColumn77})
        Me.CbUnité.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.CbUnité.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbUnité.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance55.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance55.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance55.BorderColor = System.Drawing.SystemColors.Window
        Me.CbUnité.DisplayLayout.GroupByBox.Appearance = Appearance55
        Appearance56.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbUnité.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance56
        Me.CbUnité.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance57.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance57.BackColor2 = System.Drawing.SystemColors.Control
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance57.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbUnité.DisplayLayout.GroupByBox.PromptAppearance = Appearance57
        Me.CbUnité.DisplayLayout.MaxColScrollRegions = 1
        Me.CbUnité.DisplayLayout.MaxRowScrollRegions = 1
        Appearance58.BackColor = System.Drawing.SystemColors.Window
        Appearance58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbUnité.DisplayLayout.Override.ActiveCellAppearance = Appearance58
        Appearance59.BackColor = System.Drawing.SystemColors.Highlight
        Appearance59.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbUnité.DisplayLayout.Override.ActiveRowAppearance = Appearance59
        Me.CbUnité.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbUnité.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Me.CbUnité.DisplayLayout.Override.CardAreaAppearance = Appearance60
        Appearance61.BorderColor = System.Drawing.Color.Silver
        Appearance61.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbUnité.DisplayLayout.Override.CellAppearance = Appearance61
        Me.CbUnité.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbUnité.DisplayLayout.Override.CellPadding = 0
        Appearance62.BackColor = System.Drawing.SystemColors.Control
        Appearance62.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance62.BorderColor = System.Drawing.SystemColors.Window
        Me.CbUnité.DisplayLayout.Override.GroupByRowAppearance = Appearance62
        Appearance63.TextHAlignAsString = "Left"
        Me.CbUnité.DisplayLayout.Override.HeaderAppearance = Appearance63
        Me.CbUnité.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.CbUnité.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance64.BackColor = System.Drawing.SystemColors.Window
        Appearance64.BorderColor = System.Drawing.Color.Silver
        Me.CbUnité.DisplayLayout.Override.RowAppearance = Appearance64
        Me.CbUnité.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.CbUnité.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance65.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbUnité.DisplayLayout.Override.TemplateAddRowAppearance = Appearance65
        Me.CbUnité.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbUnité.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbUnité.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.CbUnité.DisplayMember = "Unité"
        Me.CbUnité.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbUnité.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbUnité.Location = New System.Drawing.Point(120, 231)
        Me.CbUnité.MaxDropDownItems = 20
        Me.CbUnité.Name = "CbUnité"
        Me.CbUnité.Size = New System.Drawing.Size(125, 22)
        Me.CbUnité.TabIndex = 10
        Me.CbUnité.ValueMember = "Unité"
        '
        'LblUnité
        '
        Me.LblUnité.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance66.BackColor = System.Drawing.Color.Transparent
        Appearance66.TextVAlignAsString = "Middle"
        Me.LblUnité.Appearance = Appearance66
        Me.LblUnité.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblUnité.Location = New System.Drawing.Point(15, 231)
        Me.LblUnité.Name = "LblUnité"
        Me.LblUnité.Size = New System.Drawing.Size(100, 20)
        Me.LblUnité.TabIndex = 9
        Me.LblUnité.Text = "Unité"
        '
        'LblTarifCAN
        '
        Appearance67.BackColor = System.Drawing.Color.Transparent
        Appearance67.TextVAlignAsString = "Middle"
        Me.LblTarifCAN.Appearance = Appearance67
        Me.LblTarifCAN.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblTarifCAN.Location = New System.Drawing.Point(15, 88)
        Me.LblTarifCAN.Name = "LblTarifCAN"
        Me.LblTarifCAN.Size = New System.Drawing.Size(100, 20)
        Me.LblTarifCAN.TabIndex = 5
        Me.LblTarifCAN.Text = "Tarif CAN"
        '
        'ChpTarifCAN
        '
        Appearance68.TextHAlignAsString = "Right"
        Me.ChpTarifCAN.Appearance = Appearance68
        Me.ChpTarifCAN.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "TarifCAN", True))
        Me.ChpTarifCAN.Location = New System.Drawing.Point(121, 88)
        Me.ChpTarifCAN.Name = "ChpTarifCAN"
        Me.ChpTarifCAN.Nullable = False
        Appearance69.BackColor = System.Drawing.Color.Red
        Me.ChpTarifCAN.NullTextAppearance = Appearance69
        Me.ChpTarifCAN.Size = New System.Drawing.Size(125, 21)
        Me.ChpTarifCAN.TabIndex = 6
        '
        'LblNoCAN
        '
        Appearance70.BackColor = System.Drawing.Color.Transparent
        Appearance70.TextVAlignAsString = "Middle"
        Me.LblNoCAN.Appearance = Appearance70
        Me.LblNoCAN.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoCAN.Location = New System.Drawing.Point(255, 89)
        Me.LblNoCAN.Name = "LblNoCAN"
        Me.LblNoCAN.Size = New System.Drawing.Size(100, 20)
        Me.LblNoCAN.TabIndex = 7
        Me.LblNoCAN.Text = "No CAN"
        '
        'ChpNoCAN
        '
        Appearance71.TextHAlignAsString = "Right"
        Me.ChpNoCAN.Appearance = Appearance71
        Me.ChpNoCAN.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "NoCAN", True))
        Me.ChpNoCAN.Location = New System.Drawing.Point(361, 89)
        Me.ChpNoCAN.Name = "ChpNoCAN"
        Me.ChpNoCAN.Nullable = False
        Appearance72.BackColor = System.Drawing.Color.Red
        Me.ChpNoCAN.NullTextAppearance = Appearance72
        Me.ChpNoCAN.Size = New System.Drawing.Size(124, 21)
        Me.ChpNoCAN.TabIndex = 8
        '
        'LblNoFabriquant
        '
        Appearance73.BackColor = System.Drawing.Color.Transparent
        Appearance73.TextVAlignAsString = "Middle"
        Me.LblNoFabriquant.Appearance = Appearance73
        Me.LblNoFabriquant.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoFabriquant.Location = New System.Drawing.Point(255, 61)
        Me.LblNoFabriquant.Name = "LblNoFabriquant"
        Me.LblNoFabriquant.Size = New System.Drawing.Size(100, 20)
        Me.LblNoFabriquant.TabIndex = 3
        Me.LblNoFabriquant.Text = "No Fabriquant"
        '
        'ChpNoFabriquant
        '
        Me.ChpNoFabriquant.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance74.TextHAlignAsString = "Right"
        Me.ChpNoFabriquant.Appearance = Appearance74
        Me.ChpNoFabriquant.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "NoFabriquant", True))
        Me.ChpNoFabriquant.Location = New System.Drawing.Point(361, 61)
        Me.ChpNoFabriquant.Name = "ChpNoFabriquant"
        Me.ChpNoFabriquant.Nullable = False
        Appearance75.BackColor = System.Drawing.Color.Red
        Me.ChpNoFabriquant.NullTextAppearance = Appearance75
        Me.ChpNoFabriquant.Size = New System.Drawing.Size(486, 21)
        Me.ChpNoFabriquant.TabIndex = 4
        '
        'LblNoArticle
        '
        Appearance76.BackColor = System.Drawing.Color.Transparent
        Appearance76.TextVAlignAsString = "Middle"
        Me.LblNoArticle.Appearance = Appearance76
        Me.LblNoArticle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoArticle.Location = New System.Drawing.Point(15, 61)
        Me.LblNoArticle.Name = "LblNoArticle"
        Me.LblNoArticle.Size = New System.Drawing.Size(100, 20)
        Me.LblNoArticle.TabIndex = 1
        Me.LblNoArticle.Text = "No Article"
        '
        'ChpNoArticle
        '
        Appearance77.TextHAlignAsString = "Right"
        Me.ChpNoArticle.Appearance = Appearance77
        Me.ChpNoArticle.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToTexte, "NoArticle", True))
        Me.ChpNoArticle.Location = New System.Drawing.Point(121, 61)
        Me.ChpNoArticle.Name = "ChpNoArticle"
        Me.ChpNoArticle.Nullable = False
        Me.ChpNoArticle.NullText = "<No Article>"
        Appearance78.BackColor = System.Drawing.Color.Red
        Me.ChpNoArticle.NullTextAppearance = Appearance78
        Me.ChpNoArticle.Size = New System.Drawing.Size(125, 21)
        Me.ChpNoArticle.TabIndex = 2
        '
        'GridArticleDétailPrix
        '
        Me.GridArticleDétailPrix.CalcManager = Me.UltraCalcManager1
        Me.GridArticleDétailPrix.ContextMenuStrip = Me.MnuStripCommun
        Me.GridArticleDétailPrix.DataSource = Me.BdsTexteToPrix
        Appearance79.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticleDétailPrix.DisplayLayout.Appearance = Appearance79
        Me.GridArticleDétailPrix.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn78.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn78.Header.VisiblePosition = 0
        UltraGridColumn78.LockedWidth = True
        UltraGridColumn79.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn79.Header.VisiblePosition = 1
        UltraGridColumn80.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn80.Header.VisiblePosition = 2
        UltraGridColumn81.Header.VisiblePosition = 3
        UltraGridColumn82.Header.VisiblePosition = 4
        UltraGridColumn83.Header.VisiblePosition = 5
        UltraGridColumn84.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn84.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn84.Header.VisiblePosition = 6
        UltraGridColumn85.Header.VisiblePosition = 7
        UltraGridColumn86.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn86.Header.VisiblePosition = 8
        UltraGridColumn87.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Suggest
        UltraGridColumn87.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn87.Header.VisiblePosition = 9
        UltraGridColumn87.LockedWidth = True
        UltraGridColumn88.Header.VisiblePosition = 10
        UltraGridColumn89.Header.VisiblePosition = 12
        UltraGridColumn90.Header.VisiblePosition = 13
        UltraGridColumn91.Header.VisiblePosition = 14
        UltraGridColumn92.Header.VisiblePosition = 15
        UltraGridColumn93.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn93.Header.VisiblePosition = 16
        UltraGridColumn94.Header.VisiblePosition = 17
        UltraGridColumn95.Header.VisiblePosition = 18
        UltraGridColumn96.Header.VisiblePosition = 19
        UltraGridColumn97.ExcludeFromColumnChooser = Infragistics.Win.UltraWinGrid.ExcludeFromColumnChooser.[True]
        UltraGridColumn97.Header.VisiblePosition = 20
        UltraGridColumn98.Header.VisiblePosition = 21
        UltraGridColumn99.Header.VisiblePosition = 22
        UltraGridColumn100.Header.VisiblePosition = 11
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88, UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100})
        UltraGridBand7.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand7.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.ColumnChooserButton
        Me.GridArticleDétailPrix.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.GridArticleDétailPrix.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance80.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance80.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance80.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridArticleDétailPrix.DisplayLayout.CaptionAppearance = Appearance80
        Me.GridArticleDétailPrix.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance81.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance81.ForeColor = System.Drawing.Color.Red
        Me.GridArticleDétailPrix.DisplayLayout.Override.ActiveRowAppearance = Appearance81
        Me.GridArticleDétailPrix.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridArticleDétailPrix.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridArticleDétailPrix.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance82.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridArticleDétailPrix.DisplayLayout.Override.EditCellAppearance = Appearance82
        Me.GridArticleDétailPrix.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridArticleDétailPrix.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance83.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridArticleDétailPrix.DisplayLayout.Override.RowAlternateAppearance = Appearance83
        Me.GridArticleDétailPrix.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.None
        Appearance84.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance84.ForeColor = System.Drawing.Color.White
        Me.GridArticleDétailPrix.DisplayLayout.Override.SelectedRowAppearance = Appearance84
        Appearance85.BackColor = System.Drawing.Color.White
        Appearance85.BorderColor = System.Drawing.Color.DarkGray
        Me.GridArticleDétailPrix.DisplayLayout.Override.SummaryFooterAppearance = Appearance85
        Me.GridArticleDétailPrix.DisplayLayout.Override.SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance86.BackColor = System.Drawing.Color.White
        Appearance86.BorderColor = System.Drawing.Color.Red
        Me.GridArticleDétailPrix.DisplayLayout.Override.SummaryValueAppearance = Appearance86
        Appearance87.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridArticleDétailPrix.DisplayLayout.Override.TemplateAddRowAppearance = Appearance87
        Me.GridArticleDétailPrix.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.GridArticleDétailPrix.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridArticleDétailPrix.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridArticleDétailPrix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticleDétailPrix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridArticleDétailPrix.Location = New System.Drawing.Point(0, 0)
        Me.GridArticleDétailPrix.Name = "GridArticleDétailPrix"
        Me.GridArticleDétailPrix.Size = New System.Drawing.Size(862, 123)
        Me.GridArticleDétailPrix.SyncWithCurrencyManager = False
        Me.GridArticleDétailPrix.TabIndex = 0
        Me.GridArticleDétailPrix.Text = "Liste des Prix"
        Me.GridArticleDétailPrix.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.GrpRecalculePrix)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpAddPrix)
        Me.UltraTabPageControl1.Controls.Add(Me.GrpOptions)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(862, 390)
        '
        'GrpRecalculePrix
        '
        Me.GrpRecalculePrix.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpRecalculePrix.BackColorInternal = System.Drawing.Color.Transparent
        Appearance88.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpRecalculePrix.ContentAreaAppearance = Appearance88
        Me.GrpRecalculePrix.Controls.Add(Me.CbTarifToDimension)
        Me.GrpRecalculePrix.Controls.Add(Me.CkSetEDV)
        Me.GrpRecalculePrix.Controls.Add(Me.CkSetNoTabelle)
        Me.GrpRecalculePrix.Controls.Add(Me.CbRecalculePrix)
        Me.GrpRecalculePrix.Controls.Add(Me.ChpRecalculePrix_NoEDV)
        Me.GrpRecalculePrix.Controls.Add(Me.BtnRecalculePrix)
        Me.GrpRecalculePrix.Location = New System.Drawing.Point(535, 5)
        Me.GrpRecalculePrix.Name = "GrpRecalculePrix"
        Me.GrpRecalculePrix.Size = New System.Drawing.Size(303, 374)
        Me.GrpRecalculePrix.TabIndex = 2
        Me.GrpRecalculePrix.Text = "Recalcule tous les Prix Brut"
        UltraToolTipInfo2.ToolTipText = "Recalcule tous les Prix Brut"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpRecalculePrix, UltraToolTipInfo2)
        Me.GrpRecalculePrix.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTarifToDimension
        '
        Me.CbTarifToDimension.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance89.TextHAlignAsString = "Right"
        Me.CbTarifToDimension.Appearance = Appearance89
        Me.CbTarifToDimension.DataMember = "TarifToDimension"
        Me.CbTarifToDimension.DataSource = Me.BdsTarif
        Me.CbTarifToDimension.DisplayMember = "Dimension"
        Me.CbTarifToDimension.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbTarifToDimension.LimitToList = True
        Me.CbTarifToDimension.Location = New System.Drawing.Point(188, 55)
        Me.CbTarifToDimension.MaxDropDownItems = 20
        Me.CbTarifToDimension.Name = "CbTarifToDimension"
        Me.CbTarifToDimension.Size = New System.Drawing.Size(110, 21)
        Me.CbTarifToDimension.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbTarifToDimension.TabIndex = 7
        UltraToolTipInfo13.ToolTipText = "Sélectionnez une dimension"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CbTarifToDimension, UltraToolTipInfo13)
        Me.CbTarifToDimension.ValueMember = "EDV"
        '
        'CkSetEDV
        '
        Me.CkSetEDV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkSetEDV.Location = New System.Drawing.Point(5, 55)
        Me.CkSetEDV.Name = "CkSetEDV"
        Me.CkSetEDV.Size = New System.Drawing.Size(136, 22)
        Me.CkSetEDV.TabIndex = 6
        Me.CkSetEDV.Text = "No EDV / Dimension"
        UltraToolTipInfo11.ToolTipText = "Définir/Forcer une dimension lors du calcul des Prix"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkSetEDV, UltraToolTipInfo11)
        '
        'CkSetNoTabelle
        '
        Me.CkSetNoTabelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CkSetNoTabelle.Location = New System.Drawing.Point(5, 32)
        Me.CkSetNoTabelle.Name = "CkSetNoTabelle"
        Me.CkSetNoTabelle.Size = New System.Drawing.Size(174, 18)
        Me.CkSetNoTabelle.TabIndex = 5
        Me.CkSetNoTabelle.Text = "No Tabelle"
        UltraToolTipInfo12.ToolTipText = "Définir/Forcer le No de Tabelle lors du calcul des Prix"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CkSetNoTabelle, UltraToolTipInfo12)
        '
        'CbRecalculePrix
        '
        Me.CbRecalculePrix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance90.TextHAlignAsString = "Right"
        Me.CbRecalculePrix.Appearance = Appearance90
        Me.CbRecalculePrix.DataMember = "TarifToTabelles"
        Me.CbRecalculePrix.DataSource = Me.BdsTarif
        Me.CbRecalculePrix.DisplayMember = "NoTabelle"
        Me.CbRecalculePrix.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbRecalculePrix.LimitToList = True
        Me.CbRecalculePrix.Location = New System.Drawing.Point(188, 30)
        Me.CbRecalculePrix.MaxDropDownItems = 20
        Me.CbRecalculePrix.Name = "CbRecalculePrix"
        Me.CbRecalculePrix.Nullable = False
        Me.CbRecalculePrix.NullText = "1"
        Me.CbRecalculePrix.Size = New System.Drawing.Size(110, 21)
        Me.CbRecalculePrix.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbRecalculePrix.TabIndex = 1
        UltraToolTipInfo1.ToolTipText = "Sélectionnez une Tabelle"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.CbRecalculePrix, UltraToolTipInfo1)
        Me.CbRecalculePrix.ValueMember = "NoTabelle"
        '
        'ChpRecalculePrix_NoEDV
        '
        Me.ChpRecalculePrix_NoEDV.AlwaysInEditMode = True
        Me.ChpRecalculePrix_NoEDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance91.TextHAlignAsString = "Right"
        Me.ChpRecalculePrix_NoEDV.Appearance = Appearance91
        Me.ChpRecalculePrix_NoEDV.Location = New System.Drawing.Point(147, 55)
        Me.ChpRecalculePrix_NoEDV.Name = "ChpRecalculePrix_NoEDV"
        Me.ChpRecalculePrix_NoEDV.Nullable = False
        Me.ChpRecalculePrix_NoEDV.NullText = "0"
        Appearance92.BackColor = System.Drawing.Color.Red
        Me.ChpRecalculePrix_NoEDV.NullTextAppearance = Appearance92
        Me.ChpRecalculePrix_NoEDV.ReadOnly = True
        Me.ChpRecalculePrix_NoEDV.Size = New System.Drawing.Size(32, 21)
        Me.ChpRecalculePrix_NoEDV.TabIndex = 3
        Me.ChpRecalculePrix_NoEDV.Text = "0"
        UltraToolTipInfo3.ToolTipText = "No EDV correspondant à une Dimension"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.ChpRecalculePrix_NoEDV, UltraToolTipInfo3)
        '
        'BtnRecalculePrix
        '
        Me.BtnRecalculePrix.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRecalculePrix.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Me.BtnRecalculePrix.Location = New System.Drawing.Point(5, 85)
        Me.BtnRecalculePrix.Name = "BtnRecalculePrix"
        Me.BtnRecalculePrix.Size = New System.Drawing.Size(293, 28)
        Me.BtnRecalculePrix.TabIndex = 4
        Me.BtnRecalculePrix.Text = "&Exécute"
        UltraToolTipInfo4.ToolTipText = "Recalcule tous les Prix Brut"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnRecalculePrix, UltraToolTipInfo4)
        '
        'GrpAddPrix
        '
        Me.GrpAddPrix.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpAddPrix.BackColorInternal = System.Drawing.Color.Transparent
        Appearance93.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpAddPrix.ContentAreaAppearance = Appearance93
        Me.GrpAddPrix.Controls.Add(Me.CbTabelleAddPrix)
        Me.GrpAddPrix.Controls.Add(Me.ChpNoEDV)
        Me.GrpAddPrix.Controls.Add(Me.LblNoEDV)
        Me.GrpAddPrix.Controls.Add(Me.BtnAddPrix)
        Me.GrpAddPrix.Controls.Add(Me.LblListTabelle)
        Me.GrpAddPrix.Location = New System.Drawing.Point(270, 5)
        Me.GrpAddPrix.Name = "GrpAddPrix"
        Me.GrpAddPrix.Size = New System.Drawing.Size(259, 374)
        Me.GrpAddPrix.TabIndex = 1
        Me.GrpAddPrix.Text = "Initialise les Prix"
        UltraToolTipInfo9.ToolTipText = "Additionner un prix pour les Articles qui n'ont pas de Prix"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpAddPrix, UltraToolTipInfo9)
        Me.GrpAddPrix.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTabelleAddPrix
        '
        Me.CbTabelleAddPrix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance94.TextHAlignAsString = "Right"
        Me.CbTabelleAddPrix.Appearance = Appearance94
        Me.CbTabelleAddPrix.DataMember = "TarifToTabelles"
        Me.CbTabelleAddPrix.DataSource = Me.BdsTarif
        Me.CbTabelleAddPrix.DisplayMember = "NoTabelle"
        Me.CbTabelleAddPrix.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbTabelleAddPrix.LimitToList = True
        Me.CbTabelleAddPrix.Location = New System.Drawing.Point(152, 30)
        Me.CbTabelleAddPrix.MaxDropDownItems = 20
        Me.CbTabelleAddPrix.Name = "CbTabelleAddPrix"
        Me.CbTabelleAddPrix.Nullable = False
        Me.CbTabelleAddPrix.NullText = "1"
        Me.CbTabelleAddPrix.Size = New System.Drawing.Size(102, 21)
        Me.CbTabelleAddPrix.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbTabelleAddPrix.TabIndex = 1
        Me.CbTabelleAddPrix.ValueMember = "NoTabelle"
        '
        'ChpNoEDV
        '
        Me.ChpNoEDV.AlwaysInEditMode = True
        Appearance95.TextHAlignAsString = "Right"
        Me.ChpNoEDV.Appearance = Appearance95
        Me.ChpNoEDV.Location = New System.Drawing.Point(152, 57)
        Me.ChpNoEDV.Name = "ChpNoEDV"
        Me.ChpNoEDV.Nullable = False
        Me.ChpNoEDV.NullText = "0"
        Appearance96.BackColor = System.Drawing.Color.Red
        Me.ChpNoEDV.NullTextAppearance = Appearance96
        Me.ChpNoEDV.Size = New System.Drawing.Size(102, 21)
        Me.ChpNoEDV.TabIndex = 3
        Me.ChpNoEDV.Text = "0"
        '
        'LblNoEDV
        '
        Appearance97.BackColor = System.Drawing.Color.Transparent
        Appearance97.TextVAlignAsString = "Middle"
        Me.LblNoEDV.Appearance = Appearance97
        Me.LblNoEDV.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblNoEDV.Location = New System.Drawing.Point(5, 59)
        Me.LblNoEDV.Name = "LblNoEDV"
        Me.LblNoEDV.Size = New System.Drawing.Size(100, 20)
        Me.LblNoEDV.TabIndex = 2
        Me.LblNoEDV.Text = "No EDV"
        '
        'BtnAddPrix
        '
        Me.BtnAddPrix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAddPrix.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Me.BtnAddPrix.Location = New System.Drawing.Point(5, 85)
        Me.BtnAddPrix.Name = "BtnAddPrix"
        Me.BtnAddPrix.Size = New System.Drawing.Size(249, 28)
        Me.BtnAddPrix.TabIndex = 4
        Me.BtnAddPrix.Text = "&Exécute"
        UltraToolTipInfo8.ToolTipText = "Additionner un prix pour les Articles qui n'ont pas de Prix"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.BtnAddPrix, UltraToolTipInfo8)
        '
        'LblListTabelle
        '
        Appearance98.BackColor = System.Drawing.Color.Transparent
        Appearance98.TextVAlignAsString = "Middle"
        Me.LblListTabelle.Appearance = Appearance98
        Me.LblListTabelle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblListTabelle.Location = New System.Drawing.Point(5, 32)
        Me.LblListTabelle.Name = "LblListTabelle"
        Me.LblListTabelle.Size = New System.Drawing.Size(100, 20)
        Me.LblListTabelle.TabIndex = 0
        Me.LblListTabelle.Text = "No Tabelle"
        '
        'GrpOptions
        '
        Me.GrpOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpOptions.BackColorInternal = System.Drawing.Color.Transparent
        Appearance99.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrpOptions.ContentAreaAppearance = Appearance99
        Me.GrpOptions.Controls.Add(Me.CbDefNoTabelle)
        Me.GrpOptions.Controls.Add(Me.ChpDefNoEDV)
        Me.GrpOptions.Controls.Add(Me.ChpDefNoUnité)
        Me.GrpOptions.Controls.Add(Me.LblDefNoUnité)
        Me.GrpOptions.Controls.Add(Me.LblDefNoEDV)
        Me.GrpOptions.Controls.Add(Me.LblDefNoTabelle)
        Me.GrpOptions.Controls.Add(Me.LblDefTarifCAN)
        Me.GrpOptions.Controls.Add(Me.ChpDefTarifCAN)
        Me.GrpOptions.Location = New System.Drawing.Point(5, 5)
        Me.GrpOptions.Name = "GrpOptions"
        Me.GrpOptions.Size = New System.Drawing.Size(259, 374)
        Me.GrpOptions.TabIndex = 0
        Me.GrpOptions.Text = "Valeurs par défaut"
        UltraToolTipInfo7.ToolTipText = "Défini les valeurs par défaut pour le Tarif en cours"
        Me.UltraToolTipManager1.SetUltraToolTip(Me.GrpOptions, UltraToolTipInfo7)
        Me.GrpOptions.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbDefNoTabelle
        '
        Me.CbDefNoTabelle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance100.TextHAlignAsString = "Right"
        Me.CbDefNoTabelle.Appearance = Appearance100
        Me.CbDefNoTabelle.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToSettings, "DefNoTabelle", True))
        Me.CbDefNoTabelle.DataMember = "TarifToTabelles"
        Me.CbDefNoTabelle.DataSource = Me.BdsTarif
        Me.CbDefNoTabelle.DisplayMember = "NoTabelle"
        Me.CbDefNoTabelle.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.CbDefNoTabelle.LimitToList = True
        Me.CbDefNoTabelle.Location = New System.Drawing.Point(121, 56)
        Me.CbDefNoTabelle.MaxDropDownItems = 10
        Me.CbDefNoTabelle.Name = "CbDefNoTabelle"
        Me.CbDefNoTabelle.Nullable = False
        Me.CbDefNoTabelle.NullText = "0"
        Me.CbDefNoTabelle.Size = New System.Drawing.Size(125, 21)
        Me.CbDefNoTabelle.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.CbDefNoTabelle.TabIndex = 3
        Me.CbDefNoTabelle.ValueMember = "NoTabelle"
        '
        'BdsTarifToSettings
        '
        Me.BdsTarifToSettings.DataSource = Me.BdsTarif
        Me.BdsTarifToSettings.DataMember = "TarifToSettings"
        '
        'ChpDefNoEDV
        '
        Me.ChpDefNoEDV.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToSettings, "DefNoEDV", True))
        Me.ChpDefNoEDV.FormatString = "0"
        Me.ChpDefNoEDV.Location = New System.Drawing.Point(121, 83)
        Me.ChpDefNoEDV.Name = "ChpDefNoEDV"
        Me.ChpDefNoEDV.NullText = "0"
        Me.ChpDefNoEDV.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDefNoEDV.Size = New System.Drawing.Size(125, 21)
        Me.ChpDefNoEDV.TabIndex = 5
        '
        'ChpDefNoUnité
        '
        Me.ChpDefNoUnité.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToSettings, "DefNoUnité", True))
        Me.ChpDefNoUnité.FormatString = "0"
        Me.ChpDefNoUnité.Location = New System.Drawing.Point(121, 110)
        Me.ChpDefNoUnité.Name = "ChpDefNoUnité"
        Me.ChpDefNoUnité.NullText = "0"
        Me.ChpDefNoUnité.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ChpDefNoUnité.Size = New System.Drawing.Size(125, 21)
        Me.ChpDefNoUnité.TabIndex = 7
        '
        'LblDefNoUnité
        '
        Appearance101.BackColor = System.Drawing.Color.Transparent
        Appearance101.TextVAlignAsString = "Middle"
        Me.LblDefNoUnité.Appearance = Appearance101
        Me.LblDefNoUnité.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDefNoUnité.Location = New System.Drawing.Point(15, 111)
        Me.LblDefNoUnité.Name = "LblDefNoUnité"
        Me.LblDefNoUnité.Size = New System.Drawing.Size(100, 20)
        Me.LblDefNoUnité.TabIndex = 6
        Me.LblDefNoUnité.Text = "No Unité"
        '
        'LblDefNoEDV
        '
        Appearance102.BackColor = System.Drawing.Color.Transparent
        Appearance102.TextVAlignAsString = "Middle"
        Me.LblDefNoEDV.Appearance = Appearance102
        Me.LblDefNoEDV.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDefNoEDV.Location = New System.Drawing.Point(15, 85)
        Me.LblDefNoEDV.Name = "LblDefNoEDV"
        Me.LblDefNoEDV.Size = New System.Drawing.Size(100, 20)
        Me.LblDefNoEDV.TabIndex = 4
        Me.LblDefNoEDV.Text = "No EDV"
        '
        'LblDefNoTabelle
        '
        Appearance103.BackColor = System.Drawing.Color.Transparent
        Appearance103.TextVAlignAsString = "Middle"
        Me.LblDefNoTabelle.Appearance = Appearance103
        Me.LblDefNoTabelle.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDefNoTabelle.Location = New System.Drawing.Point(15, 58)
        Me.LblDefNoTabelle.Name = "LblDefNoTabelle"
        Me.LblDefNoTabelle.Size = New System.Drawing.Size(100, 20)
        Me.LblDefNoTabelle.TabIndex = 2
        Me.LblDefNoTabelle.Text = "No Tabelle"
        '
        'LblDefTarifCAN
        '
        Appearance104.BackColor = System.Drawing.Color.Transparent
        Appearance104.TextVAlignAsString = "Middle"
        Me.LblDefTarifCAN.Appearance = Appearance104
        Me.LblDefTarifCAN.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblDefTarifCAN.Location = New System.Drawing.Point(15, 31)
        Me.LblDefTarifCAN.Name = "LblDefTarifCAN"
        Me.LblDefTarifCAN.Size = New System.Drawing.Size(100, 20)
        Me.LblDefTarifCAN.TabIndex = 0
        Me.LblDefTarifCAN.Text = "Tarif CAN"
        '
        'ChpDefTarifCAN
        '
        Me.ChpDefTarifCAN.AlwaysInEditMode = True
        Appearance105.TextHAlignAsString = "Right"
        Me.ChpDefTarifCAN.Appearance = Appearance105
        Me.ChpDefTarifCAN.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BdsTarifToSettings, "DefTarifCAN", True))
        Me.ChpDefTarifCAN.Location = New System.Drawing.Point(121, 31)
        Me.ChpDefTarifCAN.Name = "ChpDefTarifCAN"
        Me.ChpDefTarifCAN.Nullable = False
        Appearance106.BackColor = System.Drawing.Color.Red
        Me.ChpDefTarifCAN.NullTextAppearance = Appearance106
        Me.ChpDefTarifCAN.Size = New System.Drawing.Size(125, 21)
        Me.ChpDefTarifCAN.TabIndex = 1
        Me.ChpDefTarifCAN.Text = "426"
        '
        'BdsTabelles
        '
        Me.BdsTabelles.DataSource = Me.BdsTarif
        Me.BdsTabelles.DataMember = "TarifToTabelles"
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(862, 390)
        '
        'Tab
        '
        Me.Tab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Tab.Controls.Add(Me.TbReference)
        Me.Tab.Controls.Add(Me.TbMatériel)
        Me.Tab.Controls.Add(Me.UltraTabPageControl1)
        Me.Tab.Location = New System.Drawing.Point(2, 95)
        Me.Tab.Name = "Tab"
        Me.Tab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.Tab.Size = New System.Drawing.Size(866, 416)
        Me.Tab.TabIndex = 4
        UltraTab1.AllowMoving = Infragistics.Win.DefaultableBoolean.[False]
        UltraTab1.TabPage = Me.TbReference
        UltraTab1.Text = "Liste des Articles"
        UltraTab3.TabPage = Me.TbMatériel
        UltraTab3.Text = "Détail Article"
        UltraTab4.TabPage = Me.UltraTabPageControl1
        UltraTab4.Text = "Options"
        Me.Tab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab4})
        Me.Tab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'GrpEntête
        '
        Me.GrpEntête.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance107.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrpEntête.ContentAreaAppearance = Appearance107
        Me.GrpEntête.Controls.Add(Me.CbTarif)
        Me.GrpEntête.Controls.Add(LblTarif)
        Me.GrpEntête.Location = New System.Drawing.Point(4, 27)
        Me.GrpEntête.Name = "GrpEntête"
        Me.GrpEntête.Size = New System.Drawing.Size(735, 62)
        Me.GrpEntête.TabIndex = 3
        Me.GrpEntête.Text = "Catalogues"
        Me.GrpEntête.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'CbTarif
        '
        Me.CbTarif.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        EditorButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        EditorButton3.Key = "BtnListTarif"
        Me.CbTarif.ButtonsRight.Add(EditorButton3)
        Me.CbTarif.CalcManager = Me.UltraCalcManager1
        Me.CbTarif.DataMember = "TblListCatalogue"
        Me.CbTarif.DataSource = Me.Ds_Catalogue
        Appearance108.BackColor = System.Drawing.SystemColors.Window
        Appearance108.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.CbTarif.DisplayLayout.Appearance = Appearance108
        Me.CbTarif.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        UltraGridColumn101.Header.VisiblePosition = 0
        UltraGridColumn101.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn101.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn101.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn101.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn101.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn102.Header.VisiblePosition = 2
        UltraGridColumn102.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn102.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn102.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn102.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn102.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn103.Header.VisiblePosition = 3
        UltraGridColumn103.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn103.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn103.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn103.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn103.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn104.Header.VisiblePosition = 4
        UltraGridColumn104.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn104.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn104.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn104.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn104.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn105.Header.VisiblePosition = 5
        UltraGridColumn105.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn105.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn105.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn105.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn105.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn106.Header.VisiblePosition = 6
        UltraGridColumn106.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn106.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn106.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn106.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn106.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn107.Header.VisiblePosition = 7
        UltraGridColumn107.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn107.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn107.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn107.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn107.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn108.Header.VisiblePosition = 1
        UltraGridColumn108.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn108.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn108.RowLayoutColumnInfo.ParentGroup = Nothing
        UltraGridColumn108.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn108.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand8.Columns.AddRange(New Object() {UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106, UltraGridColumn107, UltraGridColumn108})
        Me.CbTarif.DisplayLayout.BandsSerializer.Add(UltraGridBand8)
        Me.CbTarif.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.CbTarif.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance109.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance109.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance109.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance109.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.GroupByBox.Appearance = Appearance109
        Appearance110.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance110
        Me.CbTarif.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance111.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance111.BackColor2 = System.Drawing.SystemColors.Control
        Appearance111.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance111.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CbTarif.DisplayLayout.GroupByBox.PromptAppearance = Appearance111
        Me.CbTarif.DisplayLayout.MaxColScrollRegions = 1
        Me.CbTarif.DisplayLayout.MaxRowScrollRegions = 1
        Appearance112.BackColor = System.Drawing.SystemColors.Window
        Appearance112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CbTarif.DisplayLayout.Override.ActiveCellAppearance = Appearance112
        Appearance113.BackColor = System.Drawing.SystemColors.Highlight
        Appearance113.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.CbTarif.DisplayLayout.Override.ActiveRowAppearance = Appearance113
        Me.CbTarif.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.CbTarif.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance114.BackColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.CardAreaAppearance = Appearance114
        Appearance115.BorderColor = System.Drawing.Color.Silver
        Appearance115.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.CbTarif.DisplayLayout.Override.CellAppearance = Appearance115
        Me.CbTarif.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.CbTarif.DisplayLayout.Override.CellPadding = 0
        Appearance116.BackColor = System.Drawing.SystemColors.Control
        Appearance116.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance116.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance116.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance116.BorderColor = System.Drawing.SystemColors.Window
        Me.CbTarif.DisplayLayout.Override.GroupByRowAppearance = Appearance116
        Appearance117.TextHAlignAsString = "Left"
        Me.CbTarif.DisplayLayout.Override.HeaderAppearance = Appearance117
        Me.CbTarif.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.CbTarif.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance118.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CbTarif.DisplayLayout.Override.RowAlternateAppearance = Appearance118
        Appearance119.BackColor = System.Drawing.SystemColors.Window
        Appearance119.BorderColor = System.Drawing.Color.Silver
        Me.CbTarif.DisplayLayout.Override.RowAppearance = Appearance119
        Me.CbTarif.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance120.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CbTarif.DisplayLayout.Override.TemplateAddRowAppearance = Appearance120
        Me.CbTarif.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.CbTarif.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.CbTarif.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.CbTarif.DisplayMember = "Tarif"
        Me.CbTarif.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.CbTarif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbTarif.Location = New System.Drawing.Point(93, 28)
        Me.CbTarif.MaxDropDownItems = 15
        Me.CbTarif.Name = "CbTarif"
        Me.CbTarif.Size = New System.Drawing.Size(637, 22)
        Me.CbTarif.TabIndex = 1
        Me.CbTarif.ValueMember = "Tarif"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(743, 27)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(120, 28)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "&Fermer"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNewCatalogue, Me.ToolStripSeparator3, Me.MnuNewTarif, Me.MnuDeleteTarif, Me.MnuSave, Me.ToolStripSeparator1, Me.MnuDlgUnité, Me.MnuDlgDimension, Me.MnuDlgTabelles, Me.ToolStripSeparator2, Me.MnuSaveColumnChooser, Me.MnuClearGridFilter})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(878, 25)
        Me.ToolStrip.TabIndex = 2
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'MnuNewCatalogue
        '
        Me.MnuNewCatalogue.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuNewCatalogue.Enabled = False
        Me.MnuNewCatalogue.Image = CType(resources.GetObject("MnuNewCatalogue.Image"), System.Drawing.Image)
        Me.MnuNewCatalogue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuNewCatalogue.Name = "MnuNewCatalogue"
        Me.MnuNewCatalogue.Size = New System.Drawing.Size(23, 22)
        Me.MnuNewCatalogue.Text = "Nouveau Catalogue"
        Me.MnuNewCatalogue.ToolTipText = "Créer un nouveau Catalogue"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'MnuNewTarif
        '
        Me.MnuNewTarif.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuNewTarif.Image = My.Resources.Resources.CtxNouveau
        Me.MnuNewTarif.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuNewTarif.Name = "MnuNewTarif"
        Me.MnuNewTarif.Size = New System.Drawing.Size(23, 22)
        Me.MnuNewTarif.Text = "Nouveau Tarif"
        Me.MnuNewTarif.ToolTipText = "Créer un nouveau Tarif"
        '
        'MnuDeleteTarif
        '
        Me.MnuDeleteTarif.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuDeleteTarif.Image = My.Resources.Resources.CtxSupprimer
        Me.MnuDeleteTarif.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuDeleteTarif.Name = "MnuDeleteTarif"
        Me.MnuDeleteTarif.Size = New System.Drawing.Size(23, 22)
        Me.MnuDeleteTarif.Text = "ToolStripButton1"
        Me.MnuDeleteTarif.ToolTipText = "Supprimer un Tarif"
        '
        'MnuSave
        '
        Me.MnuSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuSave.Enabled = False
        Me.MnuSave.Image = CType(resources.GetObject("MnuSave.Image"), System.Drawing.Image)
        Me.MnuSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuSave.Name = "MnuSave"
        Me.MnuSave.Size = New System.Drawing.Size(23, 22)
        Me.MnuSave.Text = "Enregistrer les modifications"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MnuDlgUnité
        '
        Me.MnuDlgUnité.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuDlgUnité.Image = CType(resources.GetObject("MnuDlgUnité.Image"), System.Drawing.Image)
        Me.MnuDlgUnité.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuDlgUnité.Name = "MnuDlgUnité"
        Me.MnuDlgUnité.Size = New System.Drawing.Size(23, 22)
        Me.MnuDlgUnité.Text = "Unité"
        Me.MnuDlgUnité.ToolTipText = "Gestion des Unité"
        '
        'MnuDlgDimension
        '
        Me.MnuDlgDimension.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuDlgDimension.Image = CType(resources.GetObject("MnuDlgDimension.Image"), System.Drawing.Image)
        Me.MnuDlgDimension.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuDlgDimension.Name = "MnuDlgDimension"
        Me.MnuDlgDimension.Size = New System.Drawing.Size(23, 22)
        Me.MnuDlgDimension.Text = "Dimension"
        Me.MnuDlgDimension.ToolTipText = "Gestion des Dimensions"
        '
        'MnuDlgTabelles
        '
        Me.MnuDlgTabelles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuDlgTabelles.Image = CType(resources.GetObject("MnuDlgTabelles.Image"), System.Drawing.Image)
        Me.MnuDlgTabelles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuDlgTabelles.Name = "MnuDlgTabelles"
        Me.MnuDlgTabelles.Size = New System.Drawing.Size(23, 22)
        Me.MnuDlgTabelles.Text = "Tabelles"
        Me.MnuDlgTabelles.ToolTipText = "Gestion des Tabelles"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MnuSaveColumnChooser
        '
        Me.MnuSaveColumnChooser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuSaveColumnChooser.Enabled = False
        Me.MnuSaveColumnChooser.Image = CType(resources.GetObject("MnuSaveColumnChooser.Image"), System.Drawing.Image)
        Me.MnuSaveColumnChooser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuSaveColumnChooser.Name = "MnuSaveColumnChooser"
        Me.MnuSaveColumnChooser.Size = New System.Drawing.Size(23, 22)
        Me.MnuSaveColumnChooser.Text = "ToolStripButton1"
        Me.MnuSaveColumnChooser.ToolTipText = " Sauve l'état et la disposition des colonnes de la grille Articles"
        '
        'MnuClearGridFilter
        '
        Me.MnuClearGridFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MnuClearGridFilter.Image = CType(resources.GetObject("MnuClearGridFilter.Image"), System.Drawing.Image)
        Me.MnuClearGridFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MnuClearGridFilter.Name = "MnuClearGridFilter"
        Me.MnuClearGridFilter.Size = New System.Drawing.Size(23, 22)
        Me.MnuClearGridFilter.Text = "ToolStripButton2"
        Me.MnuClearGridFilter.ToolTipText = "Supprime tous les filtres des listes"
        '
        'BtnAnnuler
        '
        Me.BtnAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAnnuler.ButtonStyle = Infragistics.Win.UIElementButtonStyle.HotTrackFlat
        Me.BtnAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnAnnuler.Location = New System.Drawing.Point(743, 61)
        Me.BtnAnnuler.Name = "BtnAnnuler"
        Me.BtnAnnuler.Size = New System.Drawing.Size(120, 28)
        Me.BtnAnnuler.TabIndex = 1
        Me.BtnAnnuler.Text = "&Annuler"
        Me.BtnAnnuler.Visible = False
        '
        'UltraToolTipManager1
        '
        Me.UltraToolTipManager1.ContainingControl = Me
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 521)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel12.BorderStyle = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        UltraStatusPanel12.Key = "BindingLed"
        UltraStatusPanel12.Padding = New System.Drawing.Size(1, 0)
        UltraStatusPanel12.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.CustomDraw
        UltraStatusPanel12.Width = 20
        UltraStatusPanel1.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel1.Key = "Status"
        UltraStatusPanel1.SizingMode = Infragistics.Win.UltraWinStatusBar.PanelSizingMode.Spring
        Appearance121.Image = My.Resources.Resources.CtxModifie
        Appearance121.TextHAlignAsString = "Right"
        UltraStatusPanel2.Appearance = Appearance121
        UltraStatusPanel2.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel2.Key = "Updated"
        UltraStatusPanel2.ToolTipText = "Enregistrement modifiés"
        UltraStatusPanel2.Width = 75
        Appearance122.Image = My.Resources.Resources.CtxSupprimer
        Appearance122.TextHAlignAsString = "Right"
        UltraStatusPanel4.Appearance = Appearance122
        UltraStatusPanel4.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel4.Key = "Deleted"
        UltraStatusPanel4.ToolTipText = "Enregistrement supprimés"
        UltraStatusPanel4.Width = 75
        Appearance123.Image = My.Resources.Resources.CtxNouveau
        Appearance123.TextHAlignAsString = "Right"
        UltraStatusPanel5.Appearance = Appearance123
        UltraStatusPanel5.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel5.Key = "Added"
        UltraStatusPanel5.ToolTipText = "Enregistrement additionnés"
        UltraStatusPanel5.Width = 75
        UltraStatusPanel6.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        UltraStatusPanel6.Key = "ProgressBar"
        Appearance124.BackColor = System.Drawing.Color.Transparent
        UltraStatusPanel6.ProgressBarInfo.Appearance = Appearance124
        UltraStatusPanel6.ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.ColorFadeAnimation
        UltraStatusPanel6.ProgressBarInfo.Value = 50
        UltraStatusPanel6.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.ProgressBar
        UltraStatusPanel6.Width = 300
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel12, UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6})
        Me.StatusBar.Size = New System.Drawing.Size(878, 23)
        Me.StatusBar.TabIndex = 5
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.OutlookExpress
        '
        'DaArticleTarif
        '
        Me.DaArticleTarif.ClearBeforeFill = True
        '
        'DaArticleTexte
        '
        Me.DaArticleTexte.ClearBeforeFill = True
        '
        'DaArticlePrix
        '
        Me.DaArticlePrix.ClearBeforeFill = True
        '
        'DaArticleUnité
        '
        Me.DaArticleUnité.ClearBeforeFill = True
        '
        'DaArticleDimension
        '
        Me.DaArticleDimension.ClearBeforeFill = True
        '
        'DaArticleTabelles
        '
        Me.DaArticleTabelles.ClearBeforeFill = True
        '
        'DaArticleTarifsSettings
        '
        Me.DaArticleTarifsSettings.ClearBeforeFill = True
        '
        'CFCatalogue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(878, 544)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.BtnAnnuler)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GrpEntête)
        Me.Controls.Add(Me.Tab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(870, 570)
        Me.Name = "CFCatalogue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Fichier Catalogue"
        Me.TbReference.ResumeLayout(False)
        Me.TbReference.PerformLayout()
        CType(Me.GridArticlePrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalcManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuStripCommun.ResumeLayout(False)
        CType(Me.Ds_Catalogue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdsTarif.Sort = "Tarif"
        CType(Me.BdsTarifToTexte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTexteToPrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptListe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbTarifToTabelles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptMultiLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DpdUnité, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DpdDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarifToDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridArticleTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbMatériel.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GrpDétail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpDétail.ResumeLayout(False)
        Me.GrpDétail.PerformLayout()
        CType(Me.CkArticlePercent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.Panel2.PerformLayout()
        CType(Me.SplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer.ResumeLayout(False)
        CType(Me.ChpDésignation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpLibellé, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdnTarifToTexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BdnTarifToTexte.ResumeLayout(False)
        Me.BdnTarifToTexte.PerformLayout()
        CType(Me.CbUnité, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpTarifCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoFabriquant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoArticle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridArticleDétailPrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.GrpRecalculePrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpRecalculePrix.ResumeLayout(False)
        Me.GrpRecalculePrix.PerformLayout()
        CType(Me.CbTarifToDimension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkSetEDV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CkSetNoTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbRecalculePrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpRecalculePrix_NoEDV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpAddPrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAddPrix.ResumeLayout(False)
        Me.GrpAddPrix.PerformLayout()
        CType(Me.CbTabelleAddPrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpNoEDV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpOptions.ResumeLayout(False)
        Me.GrpOptions.PerformLayout()
        CType(Me.CbDefNoTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTarifToSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDefNoEDV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDefNoUnité, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChpDefTarifCAN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BdsTabelles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        CType(Me.GrpEntête, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpEntête.ResumeLayout(False)
        Me.GrpEntête.PerformLayout()
        CType(Me.CbTarif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.StatusBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
