Imports System.Windows.Data

Namespace Converter

    ''' <summary>
    ''' Classe de conversion
    ''' </summary>
    ''' <remarks></remarks>
    Public Class NotErrorInValidation
        Implements IValueConverter

        Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

            'Implémentation utilisée lors d'un binding On/Oneway
            'validation.AddError(input, valid, str.ToString()); 
            'Permet d'accéder à la variable str.Tostring() de la procedure validation.AddError pour créer le message d'erreur.
            Dim str = value.ToString()

            ' Returns True when there is no message text, so "" gives True and any message gives
            ' False. The value must not be Nothing, because ToString is called on it first.
            Return String.IsNullOrEmpty(str)

        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

            Throw New NotImplementedException()

        End Function

    End Class
End Namespace
