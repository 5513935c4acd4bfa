''' <summary>
''' Same names and values as BsOrientation, so a cast between them keeps the direction.
''' </summary>
Public Enum BsInOrientation
    Nord_Est = 0
    Nord_Ouest = 1
    Sud_Ouest = 2
    Sud_Est = 3
    SO = Sud_Ouest ' the short name the command's registry default uses
End Enum
