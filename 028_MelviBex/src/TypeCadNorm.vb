''' Type de Cad utilisé  
Public Enum TypeCadNorm
	''' <summary>
	''' None = 0 is also the value of an unset TypeCadNorm field.
	''' </summary>
	None = 0		'aucun norme'
	Standard = 1	'Norme Standard
	CadNorm = 2 'norme CADNORM
End Enum
