''' Types disponibles pour les couches
Public Enum uType
	''' <summary>
	''' Implicit values: LayerName 0, AliasName 1, GroupeAliasName 2; reordering renumbers them.
	''' </summary>
	LayerName
	AliasName
	GroupeAliasName
End Enum
