Option Compare Text

Imports Microsoft.Win32
Imports MelviBex
Imports System.Threading
Imports System.Globalization
Imports System.Windows.Forms
Imports Selrevel.WPF.Licence.Extension

Namespace Registre


    Public Class CsLicenceRegistre

        ''' <summary>
        ''' Retourne True si le système d'exploitation est 64 bits.
        ''' </summary>
        Public Shared Function Isx64() As Boolean
            ' Reports the operating system, so a 32-bit process on 64-bit Windows also gets True.
            Return Environment.Is64BitOperatingSystem
        End Function

        ''' <summary>
        ''' Retourne le Nom de la licence.
        ''' </summary>
        Public Shared Function GetLicenceName() As String

            Return CsRegistre.GetValueStrInRegLicence("LicName", "SELREVEL")

        End Function

        ''' <summary>
        ''' Retourne True si la licence est affichée avec des espaces.
        ''' </summary>
        Public Shared Function GetLicenceFormatWithSpace() As Boolean

            ' A missing value defaults to 1, which turns spacing on; any nonzero stored value
            ' means True.
            Return BoolFormat.IntegerToBoolean(CInt(CsRegistre.GetValueInRegLicence("FormatWithSpace", 1)))

        End Function

        ''' <summary>
        ''' Retourne La date d'echeance de la licence si elle existe,
        ''' C'est a dire si on a pas rentrer la clé dans le registre..
        ''' </summary>
        ''' <returns>Valeur string()</returns>
        Public Shared Function GetLicenceRentExpire() As String

            Return CsRegistre.GetValueStrInRegLicence("RentLicenceExpire", "31/12/2020")

        End Function

        Public Shared Function GetTypeLicence() As TypeLicence

            ' The stored number is cast straight to the enum, with DocVision passed as the
            ' default.
            Return CType(CsRegistre.GetValueInRegLicence("TypeLicence", TypeLicence.DocVision), TypeLicence)

        End Function

        Public Shared Function GetTypeCodeLicence() As TypeCodeLicence

            Return CType(CsRegistre.GetValueInRegLicence("TypeCodeLicence", TypeCodeLicence.TypeWPF), TypeCodeLicence)

        End Function

        ''' <summary>
        ''' Retourne La date d'echeance de la licence si elle existe,
        ''' C'est a dire si on a pas rentrer la clé dans le registre..
        ''' </summary>
        ''' <returns>Valeur Date()</returns>
        Public Shared Function GetEcheanceLicence() As Date

            ' An empty stored string returns 1 January 2025. If parsing throws, a message box is
            ' shown and the current date and time from the start of the call is returned.
            Dim CultureInfo As CultureInfo = Thread.CurrentThread.CurrentCulture
            Dim CultureInfoUi As CultureInfo = Thread.CurrentThread.CurrentUICulture

            Dim myDate As DateTime = DateTime.Now
            Dim StrDate As String

            StrDate = GetLicenceRentExpire()

            Try
                If StrDate = String.Empty Then

                    myDate = New Date(2025, 1, 1)

                Else

                    myDate = Convert.ToDateTime(DateTime.ParseExact(StrDate.ConvertStringDate, "dd.MM.yyyy", CultureInfo))
                    myDate.GetDateTimeFormats()

                End If

            Catch ex As SystemException
                ' The box shows the raw stored text and the fallback value still in myDate.
                System.Windows.Forms.MessageBox.Show("Date invalide", "GetEcheanceLicence" & vbCrLf & vbCrLf & String.Format("'{0}' convertit en {1} {2} time.", StrDate, myDate, myDate.Kind.ToString()), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show("Date invalide", "GetEcheanceLicence" & vbCrLf & vbCrLf & String.Format("'{0}' convertit en {1} {2} time.", StrDate, myDate, myDate.Kind.ToString()), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            End Try


            Return myDate

        End Function

        ''' <summary>
        ''' Retourne La Clé d'enregistrement de la licence si elle existe,
        ''' C'est a dire si on a pas rentrer la clé dans le registre..
        ''' </summary>
        ''' <returns>Valeur string()</returns>
        Public Shared Function GetLicenceKey(ByVal nKey As String) As String

            ' A name with no stored value yields an empty string.
            Return CsRegistre.GetValueStrInRegLicence(nKey, String.Empty).ToString

        End Function

        ''' <summary>
        ''' Enregistre la date d'echeance de la licence dans le registre.
        ''' </summary>
        ''' <returns>True ou False </returns>
        Public Shared Function SetEcheanceLicence(ByVal eDate As Date) As Boolean

            ' ToShortDateString follows the current culture before the separators are swapped, so
            ' a culture giving "31.12.2020" stores "31/12/2020".
            Return CsRegistre.SetValueInRegLicence("RentLicenceExpire", eDate.ToShortDateString.ConvertStringDate, RegistryValueKind.String)

        End Function

        Public Shared Function SetShowMessageEcheance(ByVal ShowMessageEcheance As Boolean) As Boolean

            ' True is written as DWord -1, with all bits set, not 1.
            Return CsRegistre.SetValueInRegLicence("ShowMessageEcheance", BoolFormat.BooleanToInteger(ShowMessageEcheance), RegistryValueKind.DWord)

        End Function


    End Class

End Namespace
