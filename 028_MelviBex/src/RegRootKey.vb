Public Enum RegRootKey As Integer
	''' <summary>
	''' Implicit values: HKEY_LOCAL_MACHINE is 0, HKEY_CURRENT_USER is 1.
	''' </summary>
	HKEY_LOCAL_MACHINE
	HKEY_CURRENT_USER
End Enum
