' Names the layout plot categories, with fixed integer values 0 to 8.
#Region "--- Liste des Types d'affaires ---"

Public Enum TypeLayoutToPlot
	PDF = 0
	General = 1
	Serrurerie = 2
	Equipement = 3
	PPE = 4
	PE = 5
	Schema = 6
	Incos = 7
	Divers = 8
End Enum
#End Region
