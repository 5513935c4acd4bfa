''' <summary>
''' Three style values, None, Dot and Arrow, numbered zero to two.
''' </summary>
Public Enum FlStyle
    None = 0
    Dot = 1
    Arrow = 2
End Enum
