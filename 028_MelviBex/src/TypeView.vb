''' <summary>
''' View kinds numbered 0 to 3; every alias below shares one of these four values, so comparisons
''' treat an alias and its primary as equal.
''' </summary>
Public Enum TypeView
	Tous = 0
	Avant = 1
	Côté = 2
	Dessus = 3
	' Other spellings used by callers
	None = Tous : All = Tous : Both = Tous : Plan = Tous : EnPlan = Tous : Model = Tous : eDimensionnel = Tous : iDangerView = Tous : NormalView = Tous : Symbole = Tous : VueSup = Tous : Element = Tous
	Front = Avant : VueAvant = Avant : Back = Avant
	Side = Côté : Cote = Côté : VueCote = Côté
	Top = Dessus : UP = Dessus : Detail = Dessus
End Enum
