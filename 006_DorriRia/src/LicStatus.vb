Imports System.ComponentModel

''' <summary>
''' Implicit values start at 0, so None is the default status.
''' </summary>
Public Enum LicStatus

  <Description("Aucune")> None

  <Description("Valide")> Valid

  <Description("Pas valide")> Invalid

  <Description("Période d'essais")> Essais

  <Description("Echue")> Expired

  ' Names the start (029) uses for the same states.
  LicValid = Valid
  Unvalid = Invalid
  EvalValid = Essais
  LicExpiring = Expired

End Enum
