''' <summary>
''' Enumération des styles de groupe
''' </summary>
Public Enum BseStyle
    ''' <summary>
    ''' Even values are horizontal variants, odd values vertical; each pair swaps the two
    ''' counts.
    ''' </summary>
    Standard_H = 0 'Horizontal : 5            Vertical : 4 selon flèche
    Standard_V = 1 'Horizontal : 4            Vertical : 5 selon flèche
    Colimasson_H = 2 'Horizontal : 2         Vertical : 3
    Colimasson_V = 3 'Horizontal : 3         Vertical : 2
End Enum
