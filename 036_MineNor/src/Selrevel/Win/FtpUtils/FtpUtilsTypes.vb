Imports System.Runtime.CompilerServices

' What FtpUtils and its WPF callers reach under Selrevel.Win.FtpUtils.* and the first commit lacks.
Namespace Selrevel.Win.FtpUtils.DataSet
''' <summary>The same server file as MineNor.DsVersionIdents, under the name the FluentFTP code uses.</summary>
Public Class DsVersionIdents
    Inherits Global.MineNor.DsVersionIdents
End Class
End Namespace

Namespace Selrevel.Win.FtpUtils.Extension
Public Module IdentExtension
    ''' <summary>"ABCD1234EFGH" with " " gives "ABCD 1234 EFGH"; other lengths come back unchanged.</summary>
    <Extension>
    Public Function FormatKey(Key As String, Optional LitteralChar As String = " ") As String
        Return If(Key IsNot Nothing AndAlso Key.Length = 12, Key.Insert(8, LitteralChar).Insert(4, LitteralChar), Key)
    End Function

    ''' <summary>Removes the separators of a 14-character ident ("ABCD 1234 EFGH" gives "ABCD1234EFGH").</summary>
    <Extension>
    Public Function UnFormatKey(Key As String) As String
        Return If(Key IsNot Nothing AndAlso Key.Length = 14, Key.Replace(" ", "").Replace("-", ""), Key)
    End Function
End Module
End Namespace
