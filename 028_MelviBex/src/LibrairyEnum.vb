Public Enum frmShowMode
	Windows = 0
	Autocad = 1
	Dialogue = 2
	' Other spellings used by callers
	FormMode = Windows : ModeActivex = Windows : frmShowIsMDIChild = Windows : MdiChild = Windows : smMDI = Windows : OpenMDI = Windows : AsForm = Windows : CRTE_FormFloat = Windows : FormLoad = Windows : ShowBar = Windows
	DwgMode = Autocad : ModeAutoCad = Autocad : ShowDoIdle = Autocad : ShowMenu = Autocad : OpenForm = Autocad : Form = Autocad
	Modal = Dialogue : Dialog = Dialogue : ShowModal = Dialogue : frmShowIsModal = Dialogue : ModalDialog = Dialogue : ModalDialogue = Dialogue : AsDialog = Dialogue : frmModal = Dialogue : DialogMode = Dialogue
	ShowSelectMode = Dialogue : smPopUp = Dialogue
	' The symbol browser (024) has two modes in each of its Select Cases: in the CAD host, where symbols are
	' inserted (the host opens it Modeless, 031 AllView), and stand-alone (Windows); its host spellings are one value.
	sscad = Dialogue : Modeless = Dialogue : AllView = Dialogue : NodeSelect = Dialogue
	' 024 compares its ShowModes (Normal 0 / Flottant 1) with Process where its other handlers test Flottant.
	Process = Autocad
End Enum

''' <summary>
''' Explicit values keep each number fixed if members are reordered.
''' </summary>
Public Enum sVersion
	Major = 0
	Minor = 1
	[Release] = 2
End Enum

''' <summary>
''' Add-in (program) that asks the licence manager for its licence.
''' </summary>
Public Enum TypeAddin
	SELREVEL = 1
	GRAVITY = 2
	TEXTE = 3
	POINTCLOUD = 4
	' Other spellings used by callers (None: the About box of 038, the SELREVEL licence program)
	None = SELREVEL : SelrevelNet = SELREVEL : CsApplication = SELREVEL : AcTools = SELREVEL : WpfFtpUpdate = SELREVEL
End Enum
