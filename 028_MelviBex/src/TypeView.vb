''' <summary>
''' Explicit values keep each view's number fixed if members are reordered.
''' </summary>
Public Enum TypeView
	Tous = 0
	Avant = 1
	Côté = 2
	Dessus = 3
End Enum
