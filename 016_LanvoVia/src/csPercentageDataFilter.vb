Imports Infragistics.Win

''' <summary>
''' The editor shows percentages while the owner stores fractions. An owner value of 0.125 displays
''' as 12.5, and 12.5 typed in is stored as 0.125.
''' </summary>
Public Class csPercentageDataFilter
    Implements IEditorDataFilter

    Public Function Convert(ByVal conversionArgs As EditorDataFilterConvertArgs) As Object Implements IEditorDataFilter.Convert
        Dim data As Object = Nothing

        ' In both directions, a value that is Nothing, DBNull or not IConvertible leaves Handled
        ' False and returns Nothing, so the editor falls back to its own conversion.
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

                    ' adjust the display by *100
                    data = dblData * CDec(100)

                End If

        End Select

        Return data

    End Function

End Class
