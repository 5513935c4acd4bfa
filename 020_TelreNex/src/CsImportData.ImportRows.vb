Option Compare Text

' The rest of CsImportData: its event delegates and the imports/saves the import dialogs call for
' the symbol types, the layer converter, the CadNorm tables and the TES tables. Each import copies
' the source rows whose key is not yet in the target table, the way the other Import* methods do;
' the Update* methods then write the added rows through the table's adapter.

Partial Public Class CsImportData

    Public Delegate Sub DataErrorEventHandler(ByVal sender As Object, ByVal e As ImportDataErrorEventArgs)
    Public Delegate Sub DataRowErrorEventHandler(ByVal sender As Object, ByVal e As ImportDataRowErrorEventArgs)
    Public Delegate Sub StartImportEventHandler(ByVal RowsCount As Integer)
    Public Delegate Sub EndImportEventHandler(ByVal Sender As Object, ByVal e As ImportDataEndEventArgs)
    Public Delegate Sub DataRowAddEventHandler(ByVal RowsAdd As Integer, ByVal RowsCount As Integer)

#Region "Insertion - Materiel, Types"
    Public Function ImportInsOptMateriel() As ImportDataResult
        TblInsOptMateriel = DaInsOptMateriel.GetData()
        Return ImportRows(TblInsOptMateriel, "pIns_Opt_Materiel", "CFC", True, True)
    End Function

    Public Function ImportInsType() As ImportDataResult
        TblInsType = DaInsType.GetData()
        Return ImportRows(TblInsType, "pIns_Type", "CFC", True, True)
    End Function

    Public Function ImportInsOptType() As ImportDataResult
        TblInsOptType = DaInsOptType.GetData()
        Return ImportRows(TblInsOptType, "pIns_Opt_Type", "CFC", True, True)
    End Function

    Public Function ImportInsTypeSymbole() As ImportDataResult
        TblInsTypeSymbole = DaInsTypeSymbole.GetData()
        Return ImportRows(TblInsTypeSymbole, "pIns_TypeSymbole", "CFC", True, True)
    End Function
#End Region

#Region "Convertisseur de calques, CadNorm"
    Public Function ImportLyConvert() As ImportDataResult
        TblLyConvert = DaLyConvert.GetData()
        Return ImportRows(TblLyConvert, "CadNorm_LyConvert", Nothing, False, False)
    End Function

    Public Function UpdateLyConvert_Model(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblLyConvert_Model, AddressOf DaLyConvert_Model.Update, ShowMessage, "des Modèles du convertisseur de calques")
    End Function

    Public Function UpdateLyConvert(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblLyConvert, AddressOf DaLyConvert.Update, ShowMessage, "des calques du convertisseur de calques")
    End Function

    Public Function ImportCadNorm_Groupe() As ImportDataResult
        TblCadNorm_Groupe = DaCadNorm_Groupe.GetData()
        Return ImportRows(TblCadNorm_Groupe, "CadNorm_Groupe", Nothing, False, False)
    End Function

    Public Function ImportCadNorm_Alias() As ImportDataResult
        TblCadNorm_Alias = DaCadNorm_Alias.GetData()
        Return ImportRows(TblCadNorm_Alias, "CadNorm_Alias", Nothing, False, False)
    End Function

    Public Function ImportCadNorm_Groupe_Alias() As ImportDataResult
        TblCadNorm_Groupe_Alias = DaCadNorm_Groupe_Alias.GetData()
        Return ImportRows(TblCadNorm_Groupe_Alias, "CadNorm_Groupe_Alias", Nothing, False, False)
    End Function

    Public Function ImportCadNorm_Categorie() As ImportDataResult
        TblCadNorm_Categorie = DaCadNorm_Categorie.GetData()
        Return ImportRows(TblCadNorm_Categorie, "CadNorm_Categorie", Nothing, False, False)
    End Function

    Public Function UpdateCadNorm_Groupe(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblCadNorm_Groupe, AddressOf DaCadNorm_Groupe.Update, ShowMessage, "des Groupes")
    End Function

    Public Function UpdateCadNorm_Alias(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblCadNorm_Alias, AddressOf DaCadNorm_Alias.Update, ShowMessage, "des Alias")
    End Function

    Public Function UpdateCadNorm_Groupe_Alias(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblCadNorm_Groupe_Alias, AddressOf DaCadNorm_Groupe_Alias.Update, ShowMessage, "des Groupes d'Alias")
    End Function
#End Region

#Region "TES"
    Public Function ImportPrp_EuTpeSilentUnion() As ImportDataResult
        TblPrp_EuTpeSilentUnion = DaPrp_EuTpeSilentUnion.GetData()
        Return ImportRows(TblPrp_EuTpeSilentUnion, "Prp_EuTpeSilentUnion", Nothing, False, False)
    End Function

    Public Function UpdatePrp_EuTpe(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpe, AddressOf DaPrp_EuTpe.Update, ShowMessage, "des Tés")
    End Function

    Public Function UpdatePrp_EuTpeManchon(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpeManchon, AddressOf DaPrp_EuTpeManchon.Update, ShowMessage, "des Manchons")
    End Function

    Public Function UpdatePrp_EuTpeUnion(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpeUnion, AddressOf DaPrp_EuTpeUnion.Update, ShowMessage, "des Unions")
    End Function

    Public Function UpdatePrp_EuTpeSilent(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpeSilent, AddressOf DaPrp_EuTpeSilent.Update, ShowMessage, "des Tés Silent")
    End Function

    Public Function UpdatePrp_EuTpeSilentManchon(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpeSilentManchon, AddressOf DaPrp_EuTpeSilentManchon.Update, ShowMessage, "des Manchons Silent")
    End Function

    Public Function UpdatePrp_EuTpeSilentUnion(ByVal ShowMessage As Boolean) As Boolean
        Return UpdateRows(TblPrp_EuTpeSilentUnion, AddressOf DaPrp_EuTpeSilentUnion.Update, ShowMessage, "des Unions Silent")
    End Function
#End Region

#Region "Outils"
    ''' <summary>
    ''' Copies into Target the rows of the source table TableName whose primary key Target does
    ''' not hold yet, column by column where the source has the column (the older "Matériel" name
    ''' stands for Materiel). With CurrentVersionOnly, older sources (which have no such table)
    ''' end at once with Success; with NeedMateriel a row is taken only if its CFC and Materiel
    ''' are in the imported Materiel table. Raises the same events as the other imports.
    ''' </summary>
    Private Function ImportRows(ByVal Target As DataTable, ByVal TableName As String, ByVal OrderBy As String,
                                ByVal CurrentVersionOnly As Boolean, ByVal NeedMateriel As Boolean) As ImportDataResult
        Dim Result As ImportDataResult = ImportDataResult.Success
        Dim NewRow As DataRow = Nothing
        iAdd = 0
        iCount = 0
        Target.AcceptChanges()

        If CurrentVersionOnly AndAlso m_DbSourceVersion <> "2015.00.00" AndAlso m_DbSourceVersion <> "2025.00.00" Then
            RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, iCount, iAdd))
            Return Result
        End If

        Try
            Dim Sql As String = "SELECT * FROM " & TableName & If(OrderBy Is Nothing, "", " ORDER BY " & OrderBy)
            If InitDataReader(Sql, TableName) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                For Each Source As DataRow In m_DataTableSource.Rows
                    Try
                        If m_StopImport Then Exit For
                        Dim Key = Target.PrimaryKey.Select(Function(c) SourceValue(Source, c.ColumnName)).ToArray()
                        If Not Target.Rows.Contains(Key) AndAlso
                           (Not NeedMateriel OrElse ExistInsMateriel(SourceValue(Source, "CFC").ToString, SourceValue(Source, "Materiel").ToString)) Then
                            NewRow = Target.NewRow()
                            For Each Col As DataColumn In Target.Columns
                                Dim Value As Object = SourceValue(Source, Col.ColumnName)
                                If Not Col.AutoIncrement AndAlso Value IsNot Nothing AndAlso Value IsNot DBNull.Value Then
                                    NewRow(Col) = Value
                                End If
                            Next
                            Target.Rows.Add(NewRow)
                            iAdd += 1
                        End If
                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(NewRow, iAdd, ex))
                    End Try
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            Result = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, iCount, iAdd))
        Return Result
    End Function

    ''' <summary>
    ''' The value of the source column ColumnName, or of its older accented name, or Nothing when
    ''' the source has neither.
    ''' </summary>
    Private Shared Function SourceValue(ByVal Source As DataRow, ByVal ColumnName As String) As Object
        Dim Columns As DataColumnCollection = Source.Table.Columns
        If Columns.Contains(ColumnName) Then Return Source(ColumnName)
        If ColumnName = "Materiel" AndAlso Columns.Contains("Matériel") Then Return Source("Matériel")
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the changes of Table through Update. True when there was nothing to write or it was
    ''' written; False when the adapter threw (the message shown only with ShowMessage).
    ''' </summary>
    Private Function UpdateRows(ByVal Table As DataTable, ByVal Update As Func(Of DataTable, Integer),
                                ByVal ShowMessage As Boolean, ByVal What As String) As Boolean
        Try
            Dim dt As DataTable = Table.GetChanges
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then Update(dt)
            Return True
        Catch ex As Exception
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement " & What & " !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End Try
    End Function
#End Region

End Class
