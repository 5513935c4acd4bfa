Imports System.IO

''' <summary>
''' Reads a Windows INI file (InstallSettings.ini): [Section] lines and Key=Value lines. Section and
''' key names match without regard to case; comments start with ";" or "#"; a value in double quotes
''' loses its quotes, as the Windows profile API does.
''' </summary>
Public Class CsIniFile

    Private ReadOnly m_FileName As String

    Public Sub New(FileName As String)
        m_FileName = FileName
    End Sub

    ''' <summary>
    ''' Returns the value of Key in Section, or DefaultValue when the file, the section or the key is
    ''' missing.
    ''' </summary>
    Public Function GetString(Section As String, Key As String, DefaultValue As String) As String

        If Not File.Exists(m_FileName) Then Return DefaultValue

        Dim InSection As Boolean = False
        For Each RawLine As String In File.ReadAllLines(m_FileName)
            Dim Line As String = RawLine.Trim
            If Line.Length = 0 OrElse Line.StartsWith(";") OrElse Line.StartsWith("#") Then Continue For

            If Line.StartsWith("[") AndAlso Line.EndsWith("]") Then
                InSection = String.Equals(Line.Substring(1, Line.Length - 2).Trim, Section, StringComparison.OrdinalIgnoreCase)
            ElseIf InSection Then
                Dim Pos As Integer = Line.IndexOf("="c)
                If Pos > 0 AndAlso String.Equals(Line.Substring(0, Pos).Trim, Key, StringComparison.OrdinalIgnoreCase) Then
                    Dim Value As String = Line.Substring(Pos + 1).Trim
                    If Value.Length >= 2 AndAlso Value.StartsWith("""") AndAlso Value.EndsWith("""") Then
                        Value = Value.Substring(1, Value.Length - 2)
                    End If
                    Return Value
                End If
            End If
        Next

        Return DefaultValue

    End Function

End Class
