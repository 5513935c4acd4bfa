''' <summary>
''' Button result codes: none, a selection request, or a base-point pick.
''' </summary>
Public Enum acsBtnResult
    None = 0
    eSelect = 1
    PickPointBase = 2
End Enum
