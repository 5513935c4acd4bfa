Imports System

''' <summary>
''' Gives scale factors between drawing units as plain Doubles.
''' </summary>
Public Class CsAcUnits

    ''' <summary>
    ''' Maps drawing-unit enum values to fixed Double factors through two independent Shared
    ''' functions that share no state and can be called in any order. GetUnits gives one factor per
    ''' unit: for inches, feet and miles it is millimetres per unit (25.4, 304.8, 1609344). None,
    ''' millimetres and any unlisted value give 1.0. GetConvertScale instead looks up a
    ''' source-and-target pair in nested Select Case blocks.
    ''' </summary>
    Public Shared Function GetUnits(Units As SSInsUnits) As Double
        Select Case Units
            Case SSInsUnits.None
                Return 1.0
            Case SSInsUnits.Inches
                Return 25.4
            Case SSInsUnits.Feet
                Return 304.8
            Case SSInsUnits.Miles
                Return 1609344.0
            Case SSInsUnits.Milimeter
                Return 1.0
            Case SSInsUnits.Centimeter
                Return 0.1
            Case SSInsUnits.Meter
                Return 0.001
            Case Else
                Return 1.0
        End Select
    End Function

    ''' <summary>
    ''' Factor to multiply a length in Units by to get UnitsToConvert. Example: 2 feet to metres is
    ''' 2 × 0.3048 = 0.6096. None gives 1.0 for any target.
    ''' </summary>
    Public Shared Function GetConvertScale(Units As SSInsUnits, UnitsToConvert As SSInsUnits) As Double
        ' Scale stays 1 and is never reassigned, so any pair that misses an inner Case gives 1.0,
        ' for example millimetres to inches or inches to inches.
        Dim Scale As Double = 1
        Select Case Units
            Case SSInsUnits.None
                Return 1.0
            Case SSInsUnits.Inches
                ' Only metric targets are listed from inches, and no Return follows this inner
                ' Select, so unmatched targets reach the final Return. Example: 3 inches to
                ' centimetres is 3 × 2.54 = 7.62.
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 25.4
                    Case SSInsUnits.Centimeter : Return 2.54
                    Case SSInsUnits.Meter : Return 0.0254
                End Select
            Case SSInsUnits.Feet
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 304.8
                    Case SSInsUnits.Centimeter : Return 30.48
                    Case SSInsUnits.Meter : Return 0.3048
                    ' Feet is the only source with an inch target: 2 feet gives 2 × 12 = 24
                    ' inches.
                    Case SSInsUnits.Inches : Return 12.0
                End Select
                ' From Feet, a target other than mm, cm, m or inches returns 1.0.
                Return Scale
            Case SSInsUnits.Miles
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 1609344.0
                    Case SSInsUnits.Centimeter : Return 160934.4
                    Case SSInsUnits.Meter : Return 1609.344
                End Select
            ' Metric sources list only metric targets, each a power of ten, for example 4 cm to mm
            ' is 4 × 10 = 40.
            Case SSInsUnits.Milimeter
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 1.0
                    Case SSInsUnits.Centimeter : Return 0.1
                    Case SSInsUnits.Meter : Return 0.001
                End Select
            Case SSInsUnits.Centimeter
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 10.0
                    Case SSInsUnits.Centimeter : Return 1.0
                    Case SSInsUnits.Meter : Return 0.01
                End Select
            Case SSInsUnits.Meter
                Select Case UnitsToConvert
                    Case SSInsUnits.Milimeter : Return 1000.0
                    Case SSInsUnits.Centimeter : Return 100.0
                    Case SSInsUnits.Meter : Return 1.0
                End Select
            ' An enum value not named above, such as one cast from an integer, returns 1.0 at
            ' once.
            Case Else
                Return 1.0
        End Select
        ' Pairs with no listed target end here with 1.0.
        Return Scale
    End Function

End Class
