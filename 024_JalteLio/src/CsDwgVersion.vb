' Identifies which AutoCAD release wrote a DWG file. The first 8 bytes are read as the file's
' version code, and that code is mapped to a release name. The raw code is stored in a shared
' field that the instance property AcVersion also returns, so each call overwrites it for every
' instance. Problems come back as text such as "File Error" or "File No Found" rather than as
' exceptions. Option Compare Text makes the Select Case matching case-insensitive.
Option Compare Text
Imports System.IO

Public Class CsDwgVersion
    Shared m_AcVersion As String

    Public ReadOnly Property AcVersion() As String
        Get
            Return m_AcVersion
        End Get
    End Property

    Public Shared Function GetDwgVersion(ByVal StrFileName As String) As String
        If System.IO.File.Exists(StrFileName) Then
            Dim MyReader As IO.BinaryReader
            Try
                ' If the file exists but cannot be opened, for example because it is locked, the
                ' method returns "File Error".
                MyReader = New IO.BinaryReader(IO.File.Open(StrFileName, IO.FileMode.Open, IO.FileAccess.Read))
            Catch
                Return "File Error"
            End Try
            Try
                Dim ReadByte As Byte()
                Dim VersionString As String = ""
                ' A file shorter than 8 bytes gives a shorter array, and the indexing below then
                ' throws. That exception is caught and the method returns "version inconnue".
                ReadByte = MyReader.ReadBytes(8)
                For idx As Integer = 0 To 7
                    ' Each byte becomes the character with the same code, so the header's ASCII
                    ' letters and digits are rebuilt as text.
                    VersionString = VersionString & Convert.ToChar(ReadByte(idx))
                Next
                m_AcVersion = VersionString.Trim
                Return GetAcVersion(m_AcVersion)
            Catch
                Return "version inconnue"
            Finally
                ' Finally closes the reader on every path through the Try, including the two
                ' Return statements.
                MyReader.Close()
            End Try
        Else
            Return "File No Found"
        End If
    End Function

    Private Shared Function GetAcVersion(ByVal DwgVer As String) As String
        Dim AcVersion As String = ""
        ' Codes listed with no statements, such as AC1001 or AC1500, leave AcVersion empty, so
        ' they return "" rather than "version inconnue". Only unlisted codes reach Case Else.
        Select Case DwgVer.Trim
            Case "AC1001"
            Case "AC1002"
                AcVersion = "AutoCAD 2.5"
            Case "AC1003"
                AcVersion = "AutoCAD 2.6"
            Case "AC1004", "AC1005"
                AcVersion = "AutoCAD Release 9"
            Case "AC1006", "AC1007", "AC1008"
                AcVersion = "AutoCAD Release 10"
            Case "AC1009", "AC1010", "AC1011"
                AcVersion = "AutoCAD Release 12"
            Case "AC1012"
                AcVersion = "AutoCAD Release 13"
            Case "AC1013"
                AcVersion = "AutoCAD Release 14 (mid version)"
            Case "AC1014"
                AcVersion = "AutoCAD Release 14 (final version)"
            Case "AC1015"
                AcVersion = "AutoCAD 2000/2000i/2002"
            Case "AC1500"
            Case "AC1800"
            Case "AC1800a"
            Case "AC1018"
                AcVersion = "AutoCAD 2004/2005/2006"
            Case "AC1021"
                AcVersion = "AutoCAD 2007/2008/2009"
            Case "AC1024"
                AcVersion = "AutoCAD 2010/2011/2012"
            Case "AC1027"
                AcVersion = "AutoCAD 2013"
            Case Else
                AcVersion = "version inconnue"
        End Select

        Return AcVersion
    End Function
End Class
