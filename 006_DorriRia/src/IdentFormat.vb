' Converts 12-character keys to and from a 4-4-4 grouped form, and shows a placeholder for missing
' text; UnFormatKey undoes FormatKey when the separator is a space or hyphen.
Option Compare Text

Module IdentFormat

  Public Function UnFormatKey(ByVal Key As String) As String
    Dim MyKey As String = Key

    Try
      ' Only 14-character input is stripped, e.g. "ABCD-EFGH-IJKL" becomes "ABCDEFGHIJKL"; other
      ' lengths return unchanged.
      If Key IsNot Nothing AndAlso Key.Length = 14 Then
        MyKey = Key.Replace(" ", "")
        MyKey = MyKey.Replace("-", "")
      End If
    Catch ex As Exception
    End Try

    Return MyKey
  End Function


  Public Function FormatKey(ByVal Key As String, Optional ByVal LitteralChar As String = " ") As String
    Dim MyKey As String = Key
    ' Only 12-character keys are grouped, e.g. "ABCDEFGHIJKL" becomes "ABCD EFGH IJKL" by default.
    If Key.Length = 12 Then
      Dim A As String = Key.Substring(0, 4)
      Dim B As String = Key.Substring(4, 4)
      Dim C As String = Key.Substring(8, 4)
      MyKey = A & LitteralChar & B & LitteralChar & C
    End If
    Return MyKey
  End Function

  Public Function NullText(ByVal Text As String, Optional ByVal LitteralChar As String = "-") As String
    Dim MyText As String = Text
    If Text Is Nothing OrElse Text = String.Empty Then MyText = LitteralChar
    Return MyText
  End Function

End Module
