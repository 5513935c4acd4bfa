Imports System.Windows.Data

Namespace Converter

    ''' <summary>
    ''' Convertisseur de binding retournant la valeur de ligence du support
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TabItemEnabledConverter
        Implements IValueConverter

        ''' <summary>
        ''' Returns True for every licence type except 4, so 0, 2 and 8 enable the tab. CInt turns
        ''' Nothing into 0, which enables it, and accepts numeric strings such as "4".
        ''' </summary>
        Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

            'cette implementation est utilisée en binding On/Oneway
            'on peut mettre en paramètres ce que l'on veut

            Dim TypeLicence As Integer = CInt(value)

            ' IMPORTANT 'Summary 0='ERROR 1=INN,2=BIM,3=PNT,4=DWGCLEANTOOLS,8=LIBRARY

            Return CBool(TypeLicence <> 4)

        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack

            'cette implementation n'est jamais utilisée
            Throw New NotImplementedException

        End Function
    End Class

End Namespace
