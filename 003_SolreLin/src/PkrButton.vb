''' <summary>
''' The values are explicit. None = 0 is what an unset field holds.
''' </summary>
Public Enum PkrButton
    None = 0
    Longueur = 1
    Hauteur = 2
    Profondeur = 3
    DistanceMur = 4
End Enum
