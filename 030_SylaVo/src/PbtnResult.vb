''' <summary>
''' Button result codes naming what to pick next, with None for no pick.
''' </summary>
Public Enum PbtnResult

    None = 0
    PickLongueur = 1
    PickLargueur = 2
    PickHauteur = 3
    PickFenêtre = 4
    PickPointBase = 5

End Enum
