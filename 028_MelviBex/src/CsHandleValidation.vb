' Validates text typed into WinForms fields. HandleValidation first checks for emptiness, then
' checks numeric format against the type of a sample value. URLvalidation and Emailvalidation
' check the shape of web and mail addresses. Each failure shows a French message box, and
' HandleValidation also sets e.Cancel so that a Validating handler keeps focus on the field.
' Option Compare Text makes the Select Case on type names case-insensitive.
Option Compare Text

Imports System.Windows.Forms

' --- La class CsHandleValidation a pour but de traiter les tests de validité des éléments dans les Textbox
'     Elle à été reprise du didacticiel MS. 
Public Class CsHandleValidation

    ''' <summary>
    ''' Returns True on every path, so the caller only learns the outcome through e.Cancel. That
    ''' flag is set at the first failure found, emptiness being tested before numeric format.
    ''' </summary>
    Public Shared Function HandleValidation(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs, ByVal Text As String, ByVal Value As Object, ByVal RequiresNumeric As Boolean, ByVal RequiresNonNull As Boolean) As Boolean
        Dim ErrFormat As Boolean = False
        Dim ErrValide As Boolean = False

        If RequiresNonNull AndAlso (Text.Length = 0) Then
            ErrFormat = True
        End If

        If ErrFormat = True Then
            MessageBox.Show("Ce Champ ne peut pas être Vide ou Null !.", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Return True
        End If

        If RequiresNumeric Then
            ' The runtime type name of Value picks the parser. For example, Value an Integer and
            ' Text "12.5" makes Integer.TryParse fail and raises the numeric message. Types other
            ' than Double, Int32 and Single fall back to IsNumeric on the text.
            Select Case Value.GetType.Name
                Case "Double"
                    Dim Val As Double
                    ErrValide = Not Double.TryParse(Text, Val)
                Case "Int32"
                    Dim Val As Integer
                    ErrValide = Not Integer.TryParse(Text, Val)
                Case "Single"
                    Dim Val As Single
                    ErrValide = Not Single.TryParse(Text, Val)
                Case Else
                    ErrValide = Not IsNumeric(Text)
            End Select
            ' Empty text never counts as a numeric error, so a blank field passes here when
            ' RequiresNonNull is False.
            If Text.Length = 0 Then
                ErrValide = False
            End If
        End If

        If Not ErrValide Then
            Return True
        Else
            MessageBox.Show("Ce Champ doit être Numérique !.", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Return True
        End If

    End Function

    ''' <summary>
    ''' Regex.IsMatch is unanchored, so Text only needs to contain a matching http or https part. A
    ''' non-match shows the message and returns the default False; empty Text returns Not
    ''' RequiresNonNull.
    ''' </summary>
    Public Shared Function URLvalidation(ByVal Text As String, ByVal RequiresNonNull As Boolean) As Boolean
        Dim RegUrl As String = "http(s)?://([\w+?\.\w+])+([a-zA-Z0-9\~\!\@\#\$\%\^\&\*\(\)_\-\=\+\\\/\?\.\:\;\'\,]*)?"

        If Text.Length > 0 Then
            If System.Text.RegularExpressions.Regex.IsMatch(Text, RegUrl) Then
                Return True
            Else
                MessageBox.Show("l'adresse URL n'est pas valide !.", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Return Not RequiresNonNull
        End If

    End Function

    Public Shared Function Emailvalidation(ByVal Text As String, ByVal RequiresNonNull As Boolean) As Boolean
        If Text.Length > 0 Then
            If (Text.IndexOf(".") = -1) Or (Text.IndexOf("@") = -1) Then
                MessageBox.Show("l'adresse E-mail n'est pas valide !." & Chr(13) & "Exemple : 'support@entreprise.example'", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Return True
            End If
        Else
            Return Not RequiresNonNull
        End If

    End Function

End Class
