' Enumerations for where registration data comes from and what type a registry value holds;
' primary members carry a Description for GetEnumDescription, and aliases share their values.
Imports System.ComponentModel
Public Enum TypeDataProvenance
	<Description("Aucune")> None
	<Description("Registre")> Registre
	<Description("File")> File
	<Description("Server")> Server
	' Other spellings used by callers
	Demonstration = None : License_None = None : DETECT = None
	Registry = Registre : Registation = Registre : DataProRegistre = Registre
	Local = File : XmlFile = File : DataProFile = File
	Serveur = Server : DataProServeur = Server
End Enum

''' <summary>
''' None is 0, so an unset TypeRegValue reads as None.
''' </summary>
Public Enum TypeRegValue
	<Description("Aucune")> None
	<Description("String")> T_String
	<Description("Integer")> T_Integer
	<Description("Boolean")> T_Boolean
	' Other spellings used by callers
	[String] = T_String : REG_SZ = T_String : TString = T_String : String_Value = T_String : RegString = T_String : TypeString = T_String : Text = T_String : HKEY_CURRENT_USER = T_String
End Enum
