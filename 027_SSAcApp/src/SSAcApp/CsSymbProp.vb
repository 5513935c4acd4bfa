Namespace SSAcApp
    ''' <summary>
    ''' Slots of the stored object properties that SSPASTEINFOS reads back after MajLength: 102 is
    ''' the horizontal length and 103 the total length, which is also the quantity (as in
    ''' CsObjProperties.MajLength and CsInox).
    ''' </summary>
    Public Enum cSymbProp
        PRP_LENGTH = 102
        PRP_LTOTAL = 103
        QTE = 103
    End Enum
End Namespace
