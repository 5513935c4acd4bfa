Public Enum frmShowMode
	Windows = 0
	Autocad = 1
	Dialogue = 2
End Enum

''' <summary>
''' Explicit values keep each number fixed if members are reordered.
''' </summary>
Public Enum sVersion
	Major = 0
	Minor = 1
	[Release] = 2
End Enum
