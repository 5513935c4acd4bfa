' Event and status types shared by the data servers (CsDatasOleDbServer, CsPinsertOleDbServer,
' CsCatalogueOleDbServer, CsAcDatasOleDbServer) and by the import engines (CsImportData,
' CsImportCatalogue), shaped like their Clear* counterparts in this part.

''' <summary>
''' Progress of a data server: a message, the range Min..Max and the current Value. InitValue
''' is True when the range is being (re)set.
''' </summary>
Public Class DataServerProgressEventArgs
    Inherits EventArgs

    Public Sub New(Message As String, Min As Integer, Max As Integer, Value As Integer, InitValue As Boolean)
        Me.Message = Message
        Me.Min = Min
        Me.Max = Max
        Me.Value = Value
        Me.InitValue = InitValue
    End Sub

    Public Property Message As String
    Public Property Min As Integer
    Public Property Max As Integer
    Public Property Value As Integer
    Public Property InitValue As Boolean
End Class

''' <summary>
''' End of a save: the DataSet, the DataSet of its changes, the counts of rows added, modified
''' and deleted, and whether an error occurred. The handlers fill the counts in.
''' </summary>
Public Class UpdateDataEndEventArgs
    Inherits EventArgs

    Public Sub New(DataSet As DataSet, DataSetChange As DataSet, DatasAdded As Integer, DatasModified As Integer, DatasDeleted As Integer, UpdateError As Boolean)
        Me.DataSet = DataSet
        Me.DataSetChange = DataSetChange
        Me.DatasAdded = DatasAdded
        Me.DatasModified = DatasModified
        Me.DatasDeleted = DatasDeleted
        Me.UpdateError = UpdateError
    End Sub

    Public Property DataSet As DataSet
    Public Property DataSetChange As DataSet
    Public Property DatasAdded As Integer
    Public Property DatasModified As Integer
    Public Property DatasDeleted As Integer
    Public Property UpdateError As Boolean
End Class

''' <summary>
''' Result of a server's Update* call: rows added, modified, deleted, and the error flag.
''' </summary>
Public Class UpdateDataEndStatus
    Public DatasAdded As Integer
    Public DatasModified As Integer
    Public DatasDeleted As Integer
    Public UpdateError As Boolean
End Class

''' <summary>
''' End of the import of one table: its result, the rows read and the rows added.
''' </summary>
Public Class ImportDataEndEventArgs
    Inherits EventArgs

    Public Sub New(ImportResult As ImportDataResult, RowsCount As Integer, RowsAdd As Integer)
        Me.ImportResult = ImportResult
        Me.RowsCount = RowsCount
        Me.RowsAdd = RowsAdd
    End Sub

    Public ReadOnly Property ImportResult As ImportDataResult
    Public ReadOnly Property RowsCount As Integer
    Public ReadOnly Property RowsAdd As Integer
End Class

''' <summary>
''' An import that failed as a whole.
''' </summary>
Public Class ImportDataErrorEventArgs
    Inherits EventArgs

    Public Sub New(ImportDataResult As ImportDataResult, Exception As Exception)
        Me.ErrorData = ImportDataResult
        Me.ErrorException = Exception
    End Sub

    Public Property ErrorData As ImportDataResult
    Public ReadOnly Property ErrorException As Exception
End Class

''' <summary>
''' A row that could not be imported, with its line number and the error.
''' </summary>
Public Class ImportDataRowErrorEventArgs
    Inherits EventArgs

    Public Sub New(Row As DataRow, Ligne As Integer, Exception As Exception)
        Me.Row = Row
        Me.ErrorLigne = Ligne
        Me.ErrorException = Exception
    End Sub

    Public Property Row As DataRow
    Public ReadOnly Property ErrorLigne As Integer
    Public ReadOnly Property ErrorException As Exception
End Class

''' <summary>
''' Status of the import of one table (Key), as kept by CsImportCatalogue.
''' </summary>
Public Class ImportStatusItem
    Public Property Key As String
    Public Property DataResult As ImportDataResult = ImportDataResult.None
    Public Property DataError As ImportDataError = ImportDataError.None
    Public Property ErrorException As System.Exception

    Sub New(Key As String)
        Me.Key = Key
    End Sub
End Class

Public Class ImportStatusColl
    Inherits CollectionBase

    Public Function Add(Item As ImportStatusItem) As Integer
        Return MyBase.List.Add(Item)
    End Function

    Default Public ReadOnly Property Item(Index As Integer) As ImportStatusItem
        Get
            Return CType(MyBase.List(Index), ImportStatusItem)
        End Get
    End Property

    Public ReadOnly Property Key(ByVal iKey As String) As ImportStatusItem
        Get
            For Each Item As ImportStatusItem In MyBase.List
                If Item.Key = iKey Then Return Item
            Next
            Return Nothing
        End Get
    End Property
End Class

''' <summary>
''' Message shown for the result of an import that did not succeed.
''' </summary>
Public Class CsImportShared

    Public Shared Sub MsgImportDataResult(iResult As ImportDataResult)
        Select Case iResult
            Case ImportDataResult.NotDbSource
                MessageBox.Show("Aucune base de donnée Source !.", "Aucune Base", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ImportDataResult.NotDbCible
                MessageBox.Show("Aucune base de donnée Cible !.", "Aucune Base", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ImportDataResult.NotDataSource
                MessageBox.Show("Aucune Data à importer de la Base Source !.", "Aucune Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ImportDataResult.NotDataCible
                MessageBox.Show("Aucune Data dans la base Cible !.", "Aucune Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ImportDataResult.ErrorDbSource
                MessageBox.Show("Erreur lors de l'ourverture de la Base Source !.", "Erreur Base Source", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorDbCible
                MessageBox.Show("Erreur lors de l'ourverture de la Base Cible !.", "Erreur Base Cible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorDatasource
                MessageBox.Show("Erreur dans les Data de la Base Source !.", "Erreur Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorDataCible
                MessageBox.Show("Erreur dans les Data de la Base Cible !.", "Erreur Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorImport
                MessageBox.Show("Erreur d'importation !.", "Erreur d'importation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorVersionDbSource
                MessageBox.Show("Erreur de version de la Base Source !.", "Erreur de version", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorDbIdems
                MessageBox.Show("La Base Source est la même que la Base Cible !.", "Erreur Base", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ImportDataResult.ErrorUnknow
                MessageBox.Show("Erreur inconnue ou non répertoriée !.", "Erreur inconnue ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

End Class
