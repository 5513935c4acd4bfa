Option Compare Text

Imports System.Globalization
Imports System.Windows.Data
Imports MelviBex

Namespace Converter

    ''' <summary>
    ''' Classe de test d'existence du dossier
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ExistPathConverter
        Implements IValueConverter

        Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

            'cette implementation est utilisée en binding On/Oneway
            'on peut mettre en paramètres ce que l'on veut
            Dim Folder As String = If(value Is Nothing, String.Empty, value.ToString())
            ' True signals an error: the folder is missing or empty. There is no support root
            ' substitution here, so ..\Data is tested against the current directory, and a Nothing
            ' value is treated as empty.
            Dim bExist As Boolean = Not IO.Directory.Exists(Folder) Or Folder = String.Empty

            Return (bExist)

        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

            'cette implementation n'est jamais utilisée
            Throw New NotImplementedException()

        End Function

    End Class

End Namespace
