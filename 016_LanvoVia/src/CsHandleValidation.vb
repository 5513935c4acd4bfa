' Checks a field's text when validation is raised and cancels the event when the text is bad.
' Empty text fails first if a value is required; otherwise, when a number is needed, the text is
' parsed by the rule for Value's runtime type. Each failure shows a warning, sets e.Cancel and
' returns True; text that passes returns False.
Option Compare Text
Imports System.ComponentModel

Public Class CsHandleValidation
#Region "Validation"
    Public Shared Function HandleValidation(ByVal sender As Object, ByVal e As CancelEventArgs,
                                               ByVal Text As String, ByVal Value As Object, ByVal RequiresNumeric As Boolean, ByVal RequiresNonNull As Boolean) As Boolean
        Dim success As Boolean
        Dim bAlertFormat As Boolean = False
        Dim bAlertNull As Boolean = False

        If RequiresNonNull Then
            If Text.Length = 0 Then
                bAlertNull = True
            End If
        End If
        If bAlertNull Then
            MessageBox.Show("Ce Champ ne peut pas être Vide ou Null !.", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            ' Returning here skips the numeric check, so at most one warning is shown.
            Return True
        End If

        ' The parser depends on the runtime type of Value. For example, a Double accepts "2.5" but
        ' not "abc". Empty text passes here.
        If RequiresNumeric Then
            ' Value must not be Nothing when RequiresNumeric is set, because its runtime type is
            ' read here; Option Compare Text makes the type-name match case-insensitive.
            Select Case Value.GetType.Name
                Case "Double"
                    Dim d As Double
                    success = Double.TryParse(Text, d)
                    bAlertFormat = Not success
                Case "Int32"
                    Dim i As Integer
                    success = Integer.TryParse(Text, i)
                    bAlertFormat = Not success
                Case "Single"
                    Dim s As Single
                    success = Single.TryParse(Text, s)
                    bAlertFormat = Not success
                Case Else
                    ' Other runtime types, such as Decimal, fall back to IsNumeric.
                    success = IsNumeric(Text)
                    bAlertFormat = Not success

            End Select
            If Text.Length = 0 Then
                bAlertFormat = False
            End If
        End If
        If bAlertFormat Then
            MessageBox.Show("Ce Champ doit être Numérique !.", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
            Return True
        End If

        Return False
    End Function

#End Region
End Class
