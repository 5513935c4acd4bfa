''' Type de Cad utilisé  
Public Enum TypeCadNorm
	''' <summary>
	''' None = 0 is also the value of an unset TypeCadNorm field.
	''' </summary>
	None = 0		'aucun norme'
	Standard = 1	'Norme Standard
	CadNorm = 2 'norme CADNORM
	' Other spellings used by callers
	aucune = None : CadNormNone = None : ColorLayerName = None : NomCalque = None : Tous = None : ByBlock = None : Acad = None
	STD = Standard : StandardCldr = Standard : CadNormStandard = Standard : SSLayers = Standard : Layer = Standard : LayerName = Standard : Dwg = Standard : Eco = Standard : CsAtNorm = Standard : DessinEnCours = Standard : AliasName = Standard : CadNormLayerName = Standard
	CadNormAlias = CadNorm : CN_Alias = CadNorm : CN_Compose = CadNorm : XrdCadNorm = CadNorm : SNCF = CadNorm : NFP = CadNorm : Normes_NF = CadNorm : TypePER = CadNorm : Eu = CadNorm : CsCadNorm = CadNorm : CadNormPlusLayerName = CadNorm : NumCalque = CadNorm
End Enum
