Imports Infragistics.Win

''' <summary>
''' Same scaling as csPercentageDataFilter, except the displayed value is rounded to a whole number.
''' </summary>
Public Class PercentageDataFilter
    Implements IEditorDataFilter

    Public Function Convert(ByVal conversionArgs As EditorDataFilterConvertArgs) As Object Implements IEditorDataFilter.Convert
        Dim data As Object = Nothing

        ' A value that is Nothing, DBNull or not IConvertible leaves Handled False and returns
        ' Nothing in either direction.
        Select Case conversionArgs.Direction
            Case ConversionDirection.EditorToOwner
                ' make sure that the value supplied for the data value is not DBNull.Value
                ' and if it is, set it to null so we don't try to cast to IConvertible
                If Not conversionArgs.Value Is Nothing AndAlso _
                   Not TypeOf (conversionArgs.Value) Is DBNull AndAlso _
                   TypeOf (conversionArgs.Value) Is IConvertible Then
                    ' convert to decimal at specified precision
                    Dim dblData As Decimal = System.Convert.ToDecimal(conversionArgs.Value)

                    ' indicate that we are setting the Data value
                    conversionArgs.Handled = True

                    ' return percentage (in fraction, e.g. .25 for 25)
                    data = System.Convert.ToDouble(dblData) / 100.0

                End If

            ' Convert.ToInt32 rounds halves to even: 0.125 becomes 12.5 and then 12, while 0.135
            ' becomes 14. Typing 12 back stores 0.12, so fractions of a percent do not survive an
            ' edit. Owner values beyond about ±21,474,836.47 throw OverflowException.
            Case ConversionDirection.OwnerToEditor
                ' make sure that the value supplied for the data value is not DBNull.Value
                ' and if it is, set it to null so we don't try to cast to IConvertible
                If Not conversionArgs.Value Is Nothing AndAlso _
                   Not TypeOf (conversionArgs.Value) Is DBNull AndAlso _
                   TypeOf (conversionArgs.Value) Is IConvertible Then
                    ' convert to decimal
                    Dim dblData As Decimal = System.Convert.ToDecimal(conversionArgs.Value)

                    ' make sure that handled prop is true, otherwise editor
                    ' will continue with its own formatting.
                    conversionArgs.Handled = True

                    ' adjust the display by *100, as a whole number
                    data = System.Convert.ToInt32(dblData * CDec(100))

                End If

        End Select

        Return data

    End Function

End Class
