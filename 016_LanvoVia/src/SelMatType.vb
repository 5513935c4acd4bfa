Public Enum SelMatType
    sNoSelect
    sSelect
    sAddSelect
    ''' <summary>
    ''' Members number from zero in declaration order, so sNoSelect is the default value.
    ''' </summary>
    sViewEntity
End Enum
