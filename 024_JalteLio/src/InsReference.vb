''' <summary>
''' Value type of five String fields, a Double and a Boolean, copied whole on each assignment.
''' </summary>
Public Structure InsReference
    Public Tarif As String
    Public Materiel As String
    Public NoArticle As String
    Public Désignation As String
    Public BaseName As String
    Public Qte As Double
    Public NoPrincipal As Boolean
End Structure
