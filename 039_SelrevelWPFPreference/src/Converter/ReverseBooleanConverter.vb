Imports System.Windows.Data

Namespace Converter

    ''' <summary>
    ''' Convertir la valeur (true/false) à la valeur inverse (false/true) pour le descramblage des accès en écriture aux propriétés de la classe SSConstante
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ReverseBooleanConverter
        Implements IValueConverter

        ''' <summary>
        ''' Works in both directions, so it suits two-way bindings. CBool turns Nothing into False,
        ''' which returns True, and throws on text such as "abc".
        ''' </summary>
        Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            Return Not CBool(value)
        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return Not CBool(value)
        End Function

    End Class

End Namespace
