Imports System.ComponentModel

Namespace Manager
''' <summary>
''' Status of the licence that CsLicenceManager.GetValidLicence finds (the WPF manager's own copy of
''' the WinForms manager's enum). None is the default: no licence data found.
''' </summary>
Public Enum LicStatus
    <Description("Aucune")> None
    <Description("Valide")> Valid
    <Description("Pas valide")> Invalid
    <Description("Période d'essais")> Essais
    <Description("Echue")> Expired

    ' Names the modules that gate their commands on the status (031, 033, 029) use for the same states.
    Success = Valid : LicValid = Valid
    NotValid = Invalid : LicenceNotValid = Invalid : Envalid = Invalid : Unvalid = Invalid : Failed = Invalid : Demo = Invalid : Unlocked = Invalid
    NoLicence = None : NoLicenceFound = None
    EvalValid = Essais
    LicExpiring = Expired
End Enum
End Namespace
