''' <summary>
''' Enumération des orientations du blocs 
''' </summary>
Public Enum BsOrientation
    ''' <summary>
    ''' Values run anticlockwise from north-east, one step per quarter turn.
    ''' </summary>
    Nord_Est = 0
    Nord_Ouest = 1
    Sud_Ouest = 2
    Sud_Est = 3
End Enum
