''' <summary>
''' Orientation kind, vertical or horizontal, with None as the zero default.
''' </summary>
Public Enum TypePer
    None = 0
    Vertical = 1
    Horizontal = 2
End Enum
