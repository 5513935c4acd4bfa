''' <summary>
''' Lists length units, imperial then metric; None is zero, the default.
''' </summary>
Public Enum SSInsUnits

    None

    Inches

    Feet

    Miles

    Milimeter

    Centimeter

    Meter

End Enum
