''' <summary>Which pick button closed a fitting dialog with Retry (None: no pick).</summary>
Public Enum PkcButton
    None
    Angle
    Rayon
    Diamètre
End Enum

Public Enum PkeButton
    None
    Diamètre
    Diamètre1
    Angle
    Hauteur
    X1
    X2
    X3
End Enum

Public Enum PkdButton
    None
    Diamètre
    Diamètre1
    X2
End Enum

Public Enum PkrButton
    None
    Diamètre
    Diamètre1
    H0
    h
    h1
    A
End Enum
