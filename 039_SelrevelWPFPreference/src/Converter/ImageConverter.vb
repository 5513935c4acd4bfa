Imports System.Windows.Data
Imports System.Windows.Media.Imaging.BitmapImage
Imports System.Windows.Media.Imaging
Imports System.IO
Imports System.Drawing

Namespace Converter
    ''' <summary>
    ''' Turns a System.Drawing.Bitmap into a WPF BitmapImage; any other value, including Nothing, is
    ''' returned unchanged.
    ''' </summary>
    Public Class ImageConverter
        Implements IValueConverter

        ''' <summary>
        ''' Convertir l'image système en donnée comprise par WPF
        ''' </summary>
        ''' <param name="value">Image à convertir</param>
        ''' <param name="targetType"></param>
        ''' <param name="parameter"></param>
        ''' <param name="culture"></param>
        ''' <returns>Retourne un objet récupérable par un Binding
        ''' </returns>
        Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

            'affectation de l'image (en cas de regénération elle 
            'propagera le changement)
            Dim sourceImage = value

            If TypeOf sourceImage Is Bitmap Then

                'Création d'un stream mémoire vide
                Dim memoryStream = New MemoryStream

                ' PNG is lossless and keeps the alpha channel, so transparency survives the round
                ' trip.
                DirectCast(sourceImage, Bitmap).Save(memoryStream, System.Drawing.Imaging.ImageFormat.Png)

                Dim bitmapImage As BitmapImage
                bitmapImage = New BitmapImage
                bitmapImage.BeginInit()
                bitmapImage.StreamSource = memoryStream
                ' The stream stays open because, without BitmapCacheOption.OnLoad, the image may
                ' still read from it after EndInit.
                bitmapImage.EndInit()

                Return bitmapImage
            End If

            Return sourceImage

        End Function

        ''' <summary>
        ''' Reconvertir la donnée WPF séléctionnée en image système
        ''' </summary>
        ''' <param name="value">Donnée WPF</param>
        ''' <param name="targetType"></param>
        ''' <param name="parameter"></param>
        ''' <param name="culture"></param>
        ''' <returns></returns>
        Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
            ' Conversion is one-way only; a two-way binding would throw here.
            Throw New NotImplementedException()
        End Function


    End Class
End Namespace
