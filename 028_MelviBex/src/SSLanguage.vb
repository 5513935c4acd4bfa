''' <summary>
''' LgNoLanguage = 0 is also what an unset SSLanguage field holds.
''' </summary>
Public Enum SSLanguage
	LgNoLanguage = 0
	LgFrançais = 1
	LgAnglais = 2
	LgAllemand = 3
	LgItalien = 4
	' Other spellings used by callers
	None = LgNoLanguage
End Enum
