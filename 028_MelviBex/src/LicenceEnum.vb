Imports System.ComponentModel
''' <summary>
''' Bit values 2, 4 and 8 can be combined: SELREVEL Or PcTech gives 10.
''' </summary>
Public Enum TypeLicence
	''' <summary>
	''' None takes the implicit value 0, so a bitwise And test against None yields 0 whatever the
	''' licence value is.
	''' </summary>
	<Description("Aucune")> None
	''' <summary>
	''' Demo is 1; each single licence below takes the next power of two.
	''' </summary>
	<Description("Demo")> Demo = 1 << 0
	<Description("SELREVEL")> SELREVEL = 1 << 1
	<Description("DwgCleanTools")> DwgCleanTools = 1 << 2
	<Description("PcTech")> PcTech = 1 << 3
	' Other spellings used by callers
	aucune = None : AucuneLicence = None : AUCUNE_LICENCE = None : PasDeLicence = None : LT = None : Gratuit = None : licBase = None : VersionUnknow = None : DE = None
	''' <summary>
	''' The aliases share the value 1, so converting the value back to a name cannot tell which
	''' alias was written.
	''' </summary>
	Eval = Demo : DemoXml = Demo : DemoXL = Demo : Light = Demo : ED = Demo : RT = Demo : sDotNetRuntime = Demo : CRTE_TechLicence = Demo : AutoCAD = Demo : PC_TECH_VISUALISATION = Demo
	Complete = SELREVEL : FullSelrevel = SELREVEL : FullSoft = SELREVEL : ServerNetwork = SELREVEL : Base = SELREVEL : Standard = SELREVEL : Pro = SELREVEL : USB = SELREVEL : SELREVEL_Solo = SELREVEL
	SSAwProfessional = SELREVEL : Mecanique = SELREVEL : Cvs = SELREVEL : DocVision = SELREVEL : Code_V = SELREVEL : Ecole = SELREVEL : SingleProduit = SELREVEL : MultiProduits = SELREVEL : SELREVELReseau = SELREVEL
	DCTools = DwgCleanTools : Dwg = DwgCleanTools : DWG_Cleantools = DwgCleanTools : FullDwgCleanTools = DwgCleanTools : ShareWareDwgCleanTools = DwgCleanTools : Class2 = DwgCleanTools : MonoPoste = DwgCleanTools : Secretariat = DwgCleanTools : MiniMum = DwgCleanTools
	PC_TECH = PcTech : BRIROREN = PcTech : Petrochimie = PcTech : Class5 = PcTech : FullSscam = PcTech : Cloud = PcTech : Flo = PcTech : SIG = PcTech : TSE2008 = PcTech : Reseau = PcTech : Maitre = PcTech : SSAwLab = PcTech : Code_E = PcTech : Spec = PcTech
	''' <summary>
	''' Demo Or SELREVEL gives 3, so HasFlag is true for both Demo and SELREVEL.
	''' </summary>
	ShareWareSelrevel = Demo Or SELREVEL : PC_TECH_ADMINISTRATION = Demo Or SELREVEL
	BRIRORENChassis = SELREVEL Or PcTech
End Enum

''' <summary>
''' Uses a separate value space from TypeLicence: None is again 0.
''' </summary>
Public Enum TypeCodeLicence
	<Description("Aucune")> None
	''' <summary>
	''' Rent is 1, so every alias below resolves to 0 or 1.
	''' </summary>
	<Description("Location")> Rent = 1
	' Other spellings used by callers
	Aucune = None : S = None : A = None : V = None : W = None : PERMANENT = None : DEFINITIF = None : Fixed = None : Fixe = None : licEssais = None : Test = None
	Evaluation = None : Validation = None : SSAwValidation = None : Unknow = None
	''' <summary>
	''' Code_V here is Rent (1), while TypeLicence.Code_V is SELREVEL (2).
	''' </summary>
	Location = Rent : C = Rent : ParEcheanceContract = Rent : ECHEANCE = Rent : licAbonnement = Rent : Licence = Rent : Code_V = Rent : TypeWPF = Rent
End Enum
