''' <summary>
''' Generic values for user answers in dialog boxes
''' </summary>
Public Enum sdResult
	None = 0
	Success = 1
	Canceled = 2
	[sError] = 3
End Enum

''' <summary>
''' Permet de gérer les Types de PE
''' </summary>
Public Enum EuPeTypePe
	None = 0
	''' <summary>
	''' Values number on from None: Pe is 1, PeSilent 2, Canceled 3, so a cancelled choice travels
	''' as a type value.
	''' </summary>
	Pe
	PeSilent
	Canceled
End Enum

''' <summary>
''' Permet de gérer les Types de soudure
''' </summary>
Public Enum EuPeTypeSoudure
	None = 0
	Mirroir
	Manchon
	Union
	Canceled
End Enum

Public Enum EuPeGenreSoudure
	None = 0
	Piece = 1
	Coupe = 2
	TubePe = 3
End Enum

''' <summary>
''' Différents critères de tri
''' </summary>
Public Enum EuTpeSort
	None = 0
	[NoTroncon]
	[Diamètre]
	[Handle]
End Enum

''' <summary>
'''Enumération des valeurs pouvant être prises par PrTpeWiewCote
''' </summary>
Public Enum PrTpeWiewCote 'Option qui permet de choisir l'affichage des cotes
	''' <summary>
	''' COT_Z is 0, so an unset PrTpeWiewCote variable defaults to showing elevation labels.
	''' </summary>
	[COT_Z] = 0
	[NO_COT_Z] = 1
End Enum

Public Enum PtsPickedValue
	None = 0
	Diamètre = 1
	Kvalue = 2
End Enum
