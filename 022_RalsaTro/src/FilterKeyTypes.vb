' Defines the kinds of text comparison a filter can apply, each with a French display label held
' in a DescriptionAttribute, and the two kinds of reference list.
Imports System.ComponentModel

#Region "--- Type d'opération de filtrage pour la sélection ---"
Public Enum TypeOfFilter
    <Description("Contient")> Contain = 0
    <Description("Egal =")> Equal = 1
    <Description("Début")> StartsWith = 2
    <Description("Fin")> EndsWith = 3
End Enum
#End Region

#Region "--- Liste des tables de references possibles de la liasse ---"

Public Enum TypePlotList
    FolderTypes = 0
    FilterKeyTypes = 1
End Enum
#End Region
