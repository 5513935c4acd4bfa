Imports System.Runtime.InteropServices


''' <summary>
''' Units value for ActiveDocument
''' </summary>
Public Enum SSInsUnits
    ''' <summary>
    ''' 0 : No units Value
    ''' </summary>
    None = 0
    ''' <summary>
    ''' 1 : All Luminaires symbols are draw in Inches
    ''' </summary>
    Inches = 1
    ''' <summary>
    ''' 2 : All Luminaires symbols are draw in Foots
    ''' </summary>
    Feet = 2
    ''' <summary>
    ''' 3 : All Luminaires symbols are draw in Miles
    ''' </summary>
    Miles = 3
    ''' <summary>
    ''' 4 : All Luminaires symbols are draw in Milimeters
    ''' </summary>
    Milimeter = 4
    ''' <summary>
    ''' 5 : All Luminaires symbols are draw in Centimeters
    ''' </summary>
    Centimeter = 5
    ''' <summary>
    ''' 6 : All Luminaires symbols are draw in Meters
    ''' </summary>
    Meter = 6
End Enum
