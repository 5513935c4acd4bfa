''' <summary>
'''type de dimensionnement suivant la norme cadnorm
''' </summary>
Public Enum PerTypeCadNorm

    '---   aucun dimensionnement
    None = 0

    '--- periscope Standard 
    Standard = 1

    '--- periscope de plafond Cadnorm Structure
    '--- Tubes pour infrastructure faux plafonds
    CadNorm = 2

End Enum
