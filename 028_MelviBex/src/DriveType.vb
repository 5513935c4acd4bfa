''' <summary>
''' Drive kinds with explicit integer codes; code 1 has no member.
''' </summary>
Public Enum DriveType As Integer
	Unknown = 0
	Removable = 2
	Fixed = 3
	Remote = 4
	CDRom = 5
End Enum
