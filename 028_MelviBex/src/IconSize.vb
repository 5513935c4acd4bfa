''' <summary>
''' Icon size flags: 0 selects large icons, bit 1 small ones.
''' </summary>
Public Enum IconSize
	SHGFI_LARGEICON = &H0
	SHGFI_SMALLICON = &H1
End Enum
