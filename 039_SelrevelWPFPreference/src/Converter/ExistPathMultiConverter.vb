Option Compare Text

Imports System.Globalization
Imports System.Windows.Data

Namespace Converter

    ''' <summary>
    ''' Classe de test d'existence du dossier 
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ExistPathMultiConverter
        Implements System.Windows.Data.IMultiValueConverter

        ''' <summary>
        ''' values(0) is the support root, values(1) the subfolder mask and values(2) the enable
        ''' flag. A False flag returns False before the null checks run.
        ''' </summary>
        Public Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert

            'cette implementation est utilisée en binding One/Oneway
            'on peut mettre en paramètres ce que l'on veut
            If CBool(values(2)) = False Then
                Return False
            End If
            If values(0) Is Nothing OrElse values(1) Is Nothing Then
                Return False
            End If
            Dim sSupport As String = values(0).ToString()  ' Local ou Réseau
            Dim sFolder As String = values(1).ToString() ' Masque Sous-dossier
            Dim bExist As Boolean

            If sFolder.StartsWith("..\") Then
                ' Every ".." is replaced while the backslash is kept, so root C:\Sup and mask
                ' ..\Data give C:\Sup\Data.
                Dim sPath As String = sFolder.Replace("..", sSupport)
                ' True signals an error: either the folder is missing, or the support root is
                ' empty even when the folder exists.
                bExist = Not IO.Directory.Exists(sPath) Or sSupport = String.Empty
            Else
                bExist = Not IO.Directory.Exists(sFolder) Or sSupport = String.Empty
            End If

            Return (bExist)

        End Function

        Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack

            'cette implementation n'est jamais utilisée
            Throw New NotImplementedException

        End Function


    End Class

End Namespace
