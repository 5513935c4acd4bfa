Public Enum SelMatType
    sNoSelect
    sSelect
    sAddSelect
    ''' <summary>
    ''' Members number from zero in declaration order, so sNoSelect is the default value.
    ''' </summary>
    sViewEntity
    ' The names the hosts use (027 Selection, 031 svcPointerObject) for the mode whose handles
    ' HandleColl holds, so that they can clear the highlight afterwards.
    Selection = sViewEntity
    svcPointerObject = sViewEntity
End Enum
