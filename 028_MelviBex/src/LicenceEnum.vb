Imports System.ComponentModel
''' <summary>
''' Bit values 2, 4 and 8 can be combined: SELREVEL Or PcTech gives 10.
''' </summary>
Public Enum TypeLicence
	<Description("Aucune")> None
	<Description("SELREVEL")> SELREVEL = 1 << 1
	<Description("DwgCleanTools")> DwgCleanTools = 1 << 2
	<Description("PcTech")> PcTech = 1 << 3
End Enum

Public Enum TypeCodeLicence
	<Description("Aucune")> None
	<Description("Location")> Rent = 1
End Enum
