' Turns a bound bitmap into a grayed copy for one-way image bindings; converting back is not
' supported.
Imports System.Windows.Data
Imports System.Windows.Media.Imaging

Namespace Converter

    'http://www.codeproject.com/Articles/791899/GIMP-style-image-effects
    Public Class ImageGreatedConverter

        Implements IValueConverter

        Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.Convert
            ' A value that is not a BitmapSource makes CType throw an InvalidCastException, so the
            ' binding must supply one.
            Dim img = CType(value, BitmapSource)
            Return img.ToGrayedSource()
        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
