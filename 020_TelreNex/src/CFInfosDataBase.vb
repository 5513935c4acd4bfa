''' <summary>
''' Copies a file name and a database version into the Text of ChpFileName and ChpVersionDataBase,
''' through properties that can be set but not read back.
''' </summary>
Public Class CFInfosDataBase

    ' Données membres
    Public WriteOnly Property FileName() As String
        Set(ByVal Value As String)
            ChpFileName.Text = Value
        End Set
    End Property

    Public WriteOnly Property VersionDataBase() As String
        Set(ByVal Value As String)
            ChpVersionDataBase.Text = Value
        End Set
    End Property

End Class
