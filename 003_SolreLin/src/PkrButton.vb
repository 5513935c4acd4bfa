''' <summary>
''' The values are explicit. None = 0 is what an unset field holds.
''' </summary>
Public Enum PkrButton
    None = 0
    Longueur = 1
    Hauteur = 2
    Profondeur = 3
    DistanceMur = 4
    ' The names the caller (015 SSRADIATEUR) switches on, one for each pick button.
    Picking_1 = Longueur : Picking_2 = Hauteur : Picking_3 = Profondeur : Picking_4 = DistanceMur
End Enum
