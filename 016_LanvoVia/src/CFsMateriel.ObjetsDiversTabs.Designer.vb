Partial Class CFsMateriel
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_Entete", -1)
        Dim UltraGridColumn71 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn72 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Date", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn73 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn74 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DwgName")
        Dim UltraGridColumn75 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoClient")
        Dim UltraGridColumn76 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Objet")
        Dim UltraGridColumn77 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoAffaire")
        Dim UltraGridColumn78 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Chantier")
        Dim UltraGridColumn79 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn80 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RemLstMat")
        Dim UltraGridColumn81 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RemLstPref")
        Dim UltraGridColumn82 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MajorationMat")
        Dim UltraGridColumn83 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MajorationPref")
        Dim UltraGridColumn84 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMat_EnteteToReference")
        Dim UltraGridColumn85 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMat_EnteteToMateriel")
        Dim UltraGridColumn86 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMat_EnteteToPrefabrication")
        Dim UltraGridColumn87 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMat_EnteteToDebitage")
        Dim UltraGridColumn88 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("sMat_EnteteToDebitageRegroupe")
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToReference", 0)
        Dim UltraGridColumn89 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn90 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn91 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn92 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn93 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn94 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn95 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn96 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn97 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn98 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn99 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn100 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn101 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn102 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Handle")
        Dim UltraGridColumn103 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn104 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn105 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn106 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim UltraGridColumn107 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToMateriel", 0)
        Dim UltraGridColumn108 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn109 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn110 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn111 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn112 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn113 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn114 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn115 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn116 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn117 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn118 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn119 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn120 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn121 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn122 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim UltraGridColumn123 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn124 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn125 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridBand5 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToPrefabrication", 0)
        Dim UltraGridColumn126 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn127 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn128 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn129 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn130 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn131 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn132 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn133 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn134 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn135 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn136 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn137 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn138 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn139 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn140 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn141 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn142 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim UltraGridColumn143 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn144 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn145 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridBand6 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitage", 0)
        Dim UltraGridColumn146 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn147 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn148 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn149 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn150 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn151 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn152 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn153 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn154 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn155 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridColumn156 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn157 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn158 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn159 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn160 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn161 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn162 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn163 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn164 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn165 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim UltraGridBand7 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("sMat_EnteteToDebitageRegroupe", 0)
        Dim UltraGridColumn166 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoSortie")
        Dim UltraGridColumn167 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Index")
        Dim UltraGridColumn168 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ObjectType")
        Dim UltraGridColumn169 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Tarif")
        Dim UltraGridColumn170 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTarifCAN")
        Dim UltraGridColumn171 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoCAN")
        Dim UltraGridColumn172 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoArticle")
        Dim UltraGridColumn173 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Qte")
        Dim UltraGridColumn174 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MQte")
        Dim UltraGridColumn175 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Majoration")
        Dim UltraGridColumn176 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Désignation")
        Dim UltraGridColumn177 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Unité")
        Dim UltraGridColumn178 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("EDV")
        Dim UltraGridColumn179 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Dimension")
        Dim UltraGridColumn180 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("NoTroncon")
        Dim UltraGridColumn181 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Longueur")
        Dim UltraGridColumn182 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixNet")
        Dim UltraGridColumn183 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixBrut")
        Dim UltraGridColumn184 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixPrefab")
        Dim UltraGridColumn185 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PrixTotal")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        UltraGridColumn71.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn71.Header.VisiblePosition = 0
        UltraGridColumn71.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn71.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn71.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn71.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn72.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn72.Header.VisiblePosition = 1
        UltraGridColumn72.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn72.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn72.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn72.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn73.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Appearance25.TextHAlignAsString = "Right"
        UltraGridColumn73.CellAppearance = Appearance25
        UltraGridColumn73.Format = "0.000"
        UltraGridColumn73.Header.VisiblePosition = 7
        UltraGridColumn73.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn73.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn73.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(100, 0)
        UltraGridColumn73.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn73.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn74.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn74.Header.VisiblePosition = 2
        UltraGridColumn74.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn74.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn74.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn74.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn75.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn75.Header.VisiblePosition = 3
        UltraGridColumn75.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn75.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn75.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn75.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn76.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn76.Header.VisiblePosition = 4
        UltraGridColumn76.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn76.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn76.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn76.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn77.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn77.Header.VisiblePosition = 5
        UltraGridColumn77.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn77.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn77.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn77.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn78.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn78.Header.VisiblePosition = 6
        UltraGridColumn78.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn78.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn78.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn78.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn79.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn79.Header.VisiblePosition = 8
        UltraGridColumn79.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn79.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn79.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn79.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn80.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn80.Header.VisiblePosition = 9
        UltraGridColumn81.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        UltraGridColumn81.Header.VisiblePosition = 10
        UltraGridColumn82.Header.VisiblePosition = 11
        UltraGridColumn83.Header.VisiblePosition = 12
        UltraGridColumn84.Header.VisiblePosition = 13
        UltraGridColumn85.Header.VisiblePosition = 14
        UltraGridColumn86.Header.VisiblePosition = 15
        UltraGridColumn87.Header.VisiblePosition = 16
        UltraGridColumn88.Header.VisiblePosition = 17
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn71, UltraGridColumn72, UltraGridColumn73, UltraGridColumn74, UltraGridColumn75, UltraGridColumn76, UltraGridColumn77, UltraGridColumn78, UltraGridColumn79, UltraGridColumn80, UltraGridColumn81, UltraGridColumn82, UltraGridColumn83, UltraGridColumn84, UltraGridColumn85, UltraGridColumn86, UltraGridColumn87, UltraGridColumn88})
        UltraGridColumn89.Header.VisiblePosition = 0
        UltraGridColumn90.Header.VisiblePosition = 1
        UltraGridColumn91.Header.VisiblePosition = 3
        UltraGridColumn92.Header.VisiblePosition = 4
        UltraGridColumn93.Header.VisiblePosition = 5
        UltraGridColumn94.Header.VisiblePosition = 6
        UltraGridColumn95.Header.VisiblePosition = 7
        UltraGridColumn96.Header.VisiblePosition = 8
        UltraGridColumn97.Header.VisiblePosition = 9
        UltraGridColumn98.Header.VisiblePosition = 10
        UltraGridColumn99.Header.VisiblePosition = 11
        UltraGridColumn100.Header.VisiblePosition = 12
        UltraGridColumn101.Header.VisiblePosition = 13
        UltraGridColumn102.Header.VisiblePosition = 2
        UltraGridColumn103.Header.VisiblePosition = 14
        UltraGridColumn104.Header.VisiblePosition = 15
        UltraGridColumn105.Header.VisiblePosition = 16
        UltraGridColumn106.Header.VisiblePosition = 17
        UltraGridColumn107.Header.VisiblePosition = 18
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn89, UltraGridColumn90, UltraGridColumn91, UltraGridColumn92, UltraGridColumn93, UltraGridColumn94, UltraGridColumn95, UltraGridColumn96, UltraGridColumn97, UltraGridColumn98, UltraGridColumn99, UltraGridColumn100, UltraGridColumn101, UltraGridColumn102, UltraGridColumn103, UltraGridColumn104, UltraGridColumn105, UltraGridColumn106, UltraGridColumn107})
        UltraGridColumn108.Header.VisiblePosition = 0
        UltraGridColumn109.Header.VisiblePosition = 1
        UltraGridColumn110.Header.VisiblePosition = 2
        UltraGridColumn111.Header.VisiblePosition = 3
        UltraGridColumn112.Header.VisiblePosition = 4
        UltraGridColumn113.Header.VisiblePosition = 5
        UltraGridColumn114.Header.VisiblePosition = 6
        UltraGridColumn115.Header.VisiblePosition = 7
        UltraGridColumn116.Header.VisiblePosition = 8
        UltraGridColumn117.Header.VisiblePosition = 9
        UltraGridColumn118.Header.VisiblePosition = 10
        UltraGridColumn119.Header.VisiblePosition = 11
        UltraGridColumn120.Header.VisiblePosition = 12
        UltraGridColumn121.Header.VisiblePosition = 13
        UltraGridColumn122.Header.VisiblePosition = 14
        UltraGridColumn123.Header.VisiblePosition = 15
        UltraGridColumn124.Header.VisiblePosition = 16
        UltraGridColumn125.Header.VisiblePosition = 17
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn108, UltraGridColumn109, UltraGridColumn110, UltraGridColumn111, UltraGridColumn112, UltraGridColumn113, UltraGridColumn114, UltraGridColumn115, UltraGridColumn116, UltraGridColumn117, UltraGridColumn118, UltraGridColumn119, UltraGridColumn120, UltraGridColumn121, UltraGridColumn122, UltraGridColumn123, UltraGridColumn124, UltraGridColumn125})
        UltraGridColumn126.Header.VisiblePosition = 0
        UltraGridColumn127.Header.VisiblePosition = 1
        UltraGridColumn128.Header.VisiblePosition = 2
        UltraGridColumn129.Header.VisiblePosition = 3
        UltraGridColumn130.Header.VisiblePosition = 4
        UltraGridColumn131.Header.VisiblePosition = 5
        UltraGridColumn132.Header.VisiblePosition = 6
        UltraGridColumn133.Header.VisiblePosition = 7
        UltraGridColumn134.Header.VisiblePosition = 8
        UltraGridColumn135.Header.VisiblePosition = 9
        UltraGridColumn136.Header.VisiblePosition = 10
        UltraGridColumn137.Header.VisiblePosition = 11
        UltraGridColumn138.Header.VisiblePosition = 12
        UltraGridColumn139.Header.VisiblePosition = 13
        UltraGridColumn140.Header.VisiblePosition = 14
        UltraGridColumn141.Header.VisiblePosition = 15
        UltraGridColumn142.Header.VisiblePosition = 16
        UltraGridColumn143.Header.VisiblePosition = 17
        UltraGridColumn144.Header.VisiblePosition = 18
        UltraGridColumn145.Header.VisiblePosition = 19
        UltraGridBand5.Columns.AddRange(New Object() {UltraGridColumn126, UltraGridColumn127, UltraGridColumn128, UltraGridColumn129, UltraGridColumn130, UltraGridColumn131, UltraGridColumn132, UltraGridColumn133, UltraGridColumn134, UltraGridColumn135, UltraGridColumn136, UltraGridColumn137, UltraGridColumn138, UltraGridColumn139, UltraGridColumn140, UltraGridColumn141, UltraGridColumn142, UltraGridColumn143, UltraGridColumn144, UltraGridColumn145})
        UltraGridColumn146.Header.VisiblePosition = 0
        UltraGridColumn147.Header.VisiblePosition = 1
        UltraGridColumn148.Header.VisiblePosition = 2
        UltraGridColumn149.Header.VisiblePosition = 3
        UltraGridColumn150.Header.VisiblePosition = 4
        UltraGridColumn151.Header.VisiblePosition = 5
        UltraGridColumn152.Header.VisiblePosition = 6
        UltraGridColumn153.Header.VisiblePosition = 7
        UltraGridColumn154.Header.VisiblePosition = 8
        UltraGridColumn155.Header.VisiblePosition = 9
        UltraGridColumn156.Header.VisiblePosition = 10
        UltraGridColumn157.Header.VisiblePosition = 11
        UltraGridColumn158.Header.VisiblePosition = 12
        UltraGridColumn159.Header.VisiblePosition = 13
        UltraGridColumn160.Header.VisiblePosition = 14
        UltraGridColumn161.Header.VisiblePosition = 15
        UltraGridColumn162.Header.VisiblePosition = 16
        UltraGridColumn163.Header.VisiblePosition = 17
        UltraGridColumn164.Header.VisiblePosition = 18
        UltraGridColumn165.Header.VisiblePosition = 19
        UltraGridBand6.Columns.AddRange(New Object() {UltraGridColumn146, UltraGridColumn147, UltraGridColumn148, UltraGridColumn149, UltraGridColumn150, UltraGridColumn151, UltraGridColumn152, UltraGridColumn153, UltraGridColumn154, UltraGridColumn155, UltraGridColumn156, UltraGridColumn157, UltraGridColumn158, UltraGridColumn159, UltraGridColumn160, UltraGridColumn161, UltraGridColumn162, UltraGridColumn163, UltraGridColumn164, UltraGridColumn165})
        UltraGridColumn166.Header.VisiblePosition = 0
        UltraGridColumn167.Header.VisiblePosition = 1
        UltraGridColumn168.Header.VisiblePosition = 2
        UltraGridColumn169.Header.VisiblePosition = 3
        UltraGridColumn170.Header.VisiblePosition = 4
        UltraGridColumn171.Header.VisiblePosition = 5
        UltraGridColumn172.Header.VisiblePosition = 6
        UltraGridColumn173.Header.VisiblePosition = 7
        UltraGridColumn174.Header.VisiblePosition = 8
        UltraGridColumn175.Header.VisiblePosition = 9
        UltraGridColumn176.Header.VisiblePosition = 10
        UltraGridColumn177.Header.VisiblePosition = 11
        UltraGridColumn178.Header.VisiblePosition = 12
        UltraGridColumn179.Header.VisiblePosition = 13
        UltraGridColumn180.Header.VisiblePosition = 14
        UltraGridColumn181.Header.VisiblePosition = 15
        UltraGridColumn182.Header.VisiblePosition = 16
        UltraGridColumn183.Header.VisiblePosition = 17
        UltraGridColumn184.Header.VisiblePosition = 18
        UltraGridColumn185.Header.VisiblePosition = 19
        UltraGridBand7.Columns.AddRange(New Object() {UltraGridColumn166, UltraGridColumn167, UltraGridColumn168, UltraGridColumn169, UltraGridColumn170, UltraGridColumn171, UltraGridColumn172, UltraGridColumn173, UltraGridColumn174, UltraGridColumn175, UltraGridColumn176, UltraGridColumn177, UltraGridColumn178, UltraGridColumn179, UltraGridColumn180, UltraGridColumn181, UltraGridColumn182, UltraGridColumn183, UltraGridColumn184, UltraGridColumn185})
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand5)
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand6)
        Me.GridObjets.DisplayLayout.BandsSerializer.Add(UltraGridBand7)
        Me.GridObjets.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance26.BackColor = System.Drawing.Color.Yellow
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.GridObjets.DisplayLayout.CaptionAppearance = Appearance26
        Me.GridObjets.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[True]
        Appearance27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance27.ForeColor = System.Drawing.Color.Red
        Me.GridObjets.DisplayLayout.Override.ActiveRowAppearance = Appearance27
        Me.GridObjets.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnBottom
        Me.GridObjets.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.GridObjets.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.GridObjets.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.GridObjets.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.GridObjets.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Appearance28.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridObjets.DisplayLayout.Override.EditCellAppearance = Appearance28
        Me.GridObjets.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.GridObjets.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance29.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GridObjets.DisplayLayout.Override.RowAlternateAppearance = Appearance29
        Me.GridObjets.DisplayLayout.Override.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance30.ForeColor = System.Drawing.Color.White
        Me.GridObjets.DisplayLayout.Override.SelectedRowAppearance = Appearance30
        Me.GridObjets.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Appearance31.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridObjets.DisplayLayout.Override.TemplateAddRowAppearance = Appearance31
        Me.GridObjets.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.GridObjets.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.GridObjets.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.GridObjets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridObjets.Location = New System.Drawing.Point(3, 5)
        Me.GridObjets.Name = "GridObjets"
        Me.GridObjets.Size = New System.Drawing.Size(837, 492)
        Me.GridObjets.TabIndex = 0
        Me.GridObjets.Text = "Liste des Objets"
        Me.GridObjets.UpdateMode = Infragistics.Win.UltraWinGrid.UpdateMode.OnUpdate
        Me.GridObjets.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Divers
        '
        Me.Divers.Controls.Add(Me.LblRemLstPref)
        Me.Divers.Controls.Add(Me.LblRemLstMat)
        Me.Divers.Controls.Add(Me.ChpRemLstPref)
        Me.Divers.Controls.Add(Me.ChpRemLstMat)
        Me.Divers.Location = New System.Drawing.Point(-10000, -10000)
        Me.Divers.Name = "Divers"
        Me.Divers.Size = New System.Drawing.Size(971, 500)
        '
        'LblRemLstPref
        '
        Me.LblRemLstPref.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Appearance32.TextVAlignAsString = "Middle"
        Me.LblRemLstPref.Appearance = Appearance32
        Me.LblRemLstPref.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblRemLstPref.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.LblRemLstPref.Location = New System.Drawing.Point(5, 194)
        Me.LblRemLstPref.Name = "LblRemLstPref"
        Me.LblRemLstPref.Size = New System.Drawing.Size(1101, 20)
        Me.LblRemLstPref.TabIndex = 14
        Me.LblRemLstPref.Text = "Remarques de la liste Préfabrication"
        '
        'LblRemLstMat
        '
        Me.LblRemLstMat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance33.TextVAlignAsString = "Middle"
        Me.LblRemLstMat.Appearance = Appearance33
        Me.LblRemLstMat.BackColorInternal = System.Drawing.Color.Transparent
        Me.LblRemLstMat.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.LblRemLstMat.Location = New System.Drawing.Point(5, 3)
        Me.LblRemLstMat.Name = "LblRemLstMat"
        Me.LblRemLstMat.Size = New System.Drawing.Size(1101, 20)
        Me.LblRemLstMat.TabIndex = 13
        Me.LblRemLstMat.Text = "Remarques de la liste Materiel"
        '
        'ChpRemLstPref
        '
        Me.ChpRemLstPref.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRemLstPref.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "RemLstPref", True))
        Me.ChpRemLstPref.Location = New System.Drawing.Point(5, 220)
        Me.ChpRemLstPref.Multiline = True
        Me.ChpRemLstPref.Name = "ChpRemLstPref"
        Me.ChpRemLstPref.Size = New System.Drawing.Size(963, 277)
        Me.ChpRemLstPref.TabIndex = 1
        '
        'ChpRemLstMat
        '
        Me.ChpRemLstMat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChpRemLstMat.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BdsEntete, "RemLstMat", True))
        Me.ChpRemLstMat.Location = New System.Drawing.Point(5, 27)
        Me.ChpRemLstMat.Multiline = True
        Me.ChpRemLstMat.Name = "ChpRemLstMat"
        Me.ChpRemLstMat.Size = New System.Drawing.Size(963, 161)
        Me.ChpRemLstMat.TabIndex = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.GridClients)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(971, 500)
        '
        'GridClients
        '
        Me.GridClients.CalcManager = Me.UltraCalcManager
        Me.GridClients.DataSource = Me.BdsClient
        Me.GridClients.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
    End Sub

End Class
