''' <summary>
''' état de la dialog envisagée
''' </summary>
Public Enum PshowStatus
    ''' <summary>
    ''' Zero, so an unset status reads as Normal.
    ''' </summary>
    Normal = 0      'création ou dimensionnement
    Edit = 1        'edition d'un objet existant
    Options = 2     'edition des options
    Simple = Normal ' spelling used by 034's CFAcPercement (SetValues)
End Enum
