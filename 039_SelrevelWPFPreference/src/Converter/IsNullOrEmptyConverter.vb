Imports System.Windows.Data

Namespace Converter

    ''' <summary>
    ''' Classe de conversion de propriété d'objet de sélection de valeurs de radioButton vers un champ Isenabled 
    ''' </summary>
    ''' <remarks></remarks>
    Public Class IsNullOrEmptyConverter
        Implements IValueConverter

        ''' <summary>
        ''' Returns True when the value's text is not empty: "" gives False and C:\ gives True. A
        ''' Nothing value throws at ToString before the test, so the source must not be Nothing.
        ''' </summary>
        Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

            'cette implementation est utilisée en binding On/Oneway
            'on peut mettre en paramètres ce que l'on veut
            Return Not String.IsNullOrEmpty(value.ToString())

        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

            'cette implementation n'est jamais utilisée
            Throw New NotImplementedException

        End Function

    End Class

End Namespace
