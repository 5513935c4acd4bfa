''' <summary>
''' Enumération des styles des symbols d'inserion 
''' </summary>
Public Enum BsiStyle
    ''' <summary>
    ''' None is 0, so an unset field reads as no insertion symbol.
    ''' </summary>
    None = 0
    Horizontal = 1
    Verticale = 2
    Colimasson = 3
End Enum
