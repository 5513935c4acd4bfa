Imports System.ComponentModel
''' <summary>
''' Implicit values 0 to 3; Description text is what GetEnumDescription returns.
''' </summary>
Public Enum TypeDataProvenance
	<Description("Aucune")> None
	<Description("Registre")> Registre
	<Description("File")> File
	<Description("Server")> Server
End Enum

Public Enum TypeRegValue
	<Description("Aucune")> None
	<Description("String")> T_String
	<Description("Integer")> T_Integer
	<Description("Boolean")> T_Boolean
End Enum
