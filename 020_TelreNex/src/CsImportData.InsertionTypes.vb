' Copies insertion-option rows from a source database into local typed DataTables, then saves
' pending changes back through table adapters. Each Import function resets the iAdd and iCount
' counters and reloads its destination table from its adapter. It then picks a source query from
' m_DbSourceVersion and fills m_DataTableSource through InitDataReader. It adds each source row
' whose composite key is not already present, and reports progress through the StartImport,
' DataRowAdd, DataRowError, DataError and EndImport events. Setting m_StopImport ends a loop
' early. An import followed by the matching Update function saves the added rows, because Update
' sends only what GetChanges reports.
Option Compare Text

Imports System.Data.OleDb
Imports MelviBex

Partial Public Class CsImportData

#Region "Insertion - Variable et Donnees"

    'Materiel

    'Type

    'TypeSymbole

    'Reference d'article

    'Option d'insertion

#End Region

#Region "Insertion - Les Types"

    ''' <summary>
    ''' Only 2015 and 2025 source layouts are imported; any other version ends at once with Success
    ''' and zero counts. A row is added only when its key is new and its CFC and Materiel pair
    ''' already exists in TblInsMateriel. So TblInsMateriel must be filled before this runs, or
    ''' every row is skipped.
    ''' </summary>
    Public Function ImportInsOptTypeSymbole() As ImportDataResult
        Dim Result As ImportDataResult = ImportDataResult.Success

        ' The counters are reset before the version check, so the early EndImport below reports 0
        ' and 0 rather than figures left from a previous import.
        iAdd = 0
        iCount = 0

        ' AcceptChanges marks every loaded row Unchanged, so GetChanges in UpdateInsOptTypeSymbole
        ' later returns only the rows this import adds.
        TblInsOptTypeSymbole = DaInsOptTypeSymbole.GetData()
        TblInsOptTypeSymbole.AcceptChanges()

        Dim SQLString As String = String.Empty
        Dim SourceTableName As String = String.Empty

        Select Case m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SQLString = "SELECT * FROM pIns_Opt_TypeSymbole ORDER BY CFC"
                SourceTableName = "pIns_Opt_TypeSymbole"
            Case Else
                ' EndImport is raised here too, so listeners always get a closing event even when
                ' nothing is read.
                RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, Me.iCount, Me.iAdd))
                Return Result
        End Select

        Try
            ' If InitDataReader reports anything other than Success, the loop is skipped and
            ' Result keeps its initial Success value with zero counts.
            If Me.InitDataReader(SQLString, SourceTableName) = ImportDataResult.Success Then
                m_sRowsCount = Me.m_DataTableSource.Rows.Count

                Dim I As Integer
                Dim CFC, Materiel, Type, TypeSymbole As String
                CFC = String.Empty
                Materiel = String.Empty
                Type = String.Empty
                TypeSymbole = String.Empty

                Dim DataRow As DsPinsert.pIns_Opt_TypeSymboleRow = Nothing

                RaiseEvent StartImport(Me.m_DataTableSource.Rows.Count)
                ' Each source row has its own Try, so a bad value in one row raises DataRowError
                ' and the loop moves on to the next row.
                For I = 0 To Me.m_DataTableSource.Rows.Count - 1
                    Try
                        ' Stopping exits before iCount is incremented, so iCount counts only the
                        ' rows actually examined.
                        If m_StopImport Then Exit For

                        CFC = Me.m_DataTableSource.Rows(I)("CFC").ToString
                        Materiel = Me.m_DataTableSource.Rows(I)("Matériel").ToString
                        Type = Me.m_DataTableSource.Rows(I)("Type").ToString
                        TypeSymbole = Me.m_DataTableSource.Rows(I)("TypeSymbole").ToString

                        ' The key values must follow the primary-key column order of
                        ' TblInsOptTypeSymbole (CFC, Materiel, Type, TypeSymbole). Rows.Contains
                        ' with an array matches values to key columns by position.
                        Dim _findTheseVals(3) As Object
                        _findTheseVals(0) = CFC
                        _findTheseVals(1) = Materiel
                        _findTheseVals(2) = Type
                        _findTheseVals(3) = TypeSymbole

                        ' Because And does not short-circuit, ExistInsMateriel is evaluated even
                        ' for rows already present. A skipped row is neither an error nor an
                        ' addition. For example, 10 source rows with 7 added give iAdd 7 and
                        ' iCount 10.
                        If Not Me.TblInsOptTypeSymbole.Rows.Contains(_findTheseVals) And Me.ExistInsMateriel(CFC, Materiel) Then
                            DataRow = CType(TblInsOptTypeSymbole.NewRow(), DsPinsert.pIns_Opt_TypeSymboleRow)
                            With DataRow
                                .CFC = CFC
                                .Materiel = Materiel
                                .Type = Type
                                .TypeSymbole = TypeSymbole
                                ' CType on a DBNull or non-convertible value throws. The catch
                                ' below then reports the row, and the row is never added to the
                                ' table.
                                .IsSoudure = CType(Me.m_DataTableSource.Rows(I)("IsSoudure"), Boolean)
                                .FolderPath = Me.m_DataTableSource.Rows(I)("FolderPath").ToString

                                .OptRotate = CType(Me.m_DataTableSource.Rows(I)("OptRotate"), Boolean)
                                .OptMirror = CType(Me.m_DataTableSource.Rows(I)("OptMirror"), Boolean)
                                .OptMove = CType(Me.m_DataTableSource.Rows(I)("OptMove"), Boolean)
                                .OptMoveRef = CType(Me.m_DataTableSource.Rows(I)("OptMoveRef"), Boolean)
                                .OptExplode = CType(Me.m_DataTableSource.Rows(I)("OptExplode"), Boolean)
                                .XRef = CType(Me.m_DataTableSource.Rows(I)("XRef"), Double)
                                .YRef = CType(Me.m_DataTableSource.Rows(I)("YRef"), Double)

                                .OSMODE = CType(Me.m_DataTableSource.Rows(I)("OSMODE"), Integer)
                                .AUTOSNAP = CType(Me.m_DataTableSource.Rows(I)("AUTOSNAP"), Short)
                                .POLARANG = CType(Me.m_DataTableSource.Rows(I)("POLARANG"), Integer)
                                .POLARMODE = CType(Me.m_DataTableSource.Rows(I)("POLARMODE"), Short)
                                .OSNAPCOORD = CType(Me.m_DataTableSource.Rows(I)("OSNAPCOORD"), Short)
                                .AcOsmode = CType(Me.m_DataTableSource.Rows(I)("AcOsmode"), Boolean)
                                .AcPTSmode = CType(Me.m_DataTableSource.Rows(I)("AcPTSmode"), Boolean)
                                .AcPolarAng = CType(Me.m_DataTableSource.Rows(I)("AcPolarAng"), Boolean)

                                ' These three columns exist only in the 2015 and 2025 layouts, so
                                ' they are read only for those versions.
                                Select Case m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .InsToLayer = CType(Me.m_DataTableSource.Rows(I)("InsToLayer"), Boolean)
                                        .InsItemUse = CType(Me.m_DataTableSource.Rows(I)("InsItemUse"), Integer)
                                        .InsItemName = Me.m_DataTableSource.Rows(I)("InsItemName").ToString

                                End Select

                            End With

                            ' Rows.Add gives the row the Added state that GetChanges picks up
                            ' later. A key or constraint clash here is caught as a row error.
                            TblInsOptTypeSymbole.Rows.Add(DataRow)

                            iAdd += 1
                        End If
                    Catch ex As Exception
                        ' DataRow is the row built in this pass if NewRow was reached; otherwise
                        ' it is the previous pass's row or Nothing. iAdd is the number of rows
                        ' added so far.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRow, iAdd, ex))
                    End Try
                    ' iCount rises for every examined row, whether it was added, skipped or
                    ' failed, so iCount minus iAdd gives the rows skipped or rejected.
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If
        Catch ex As Exception

            ' Errors outside the per-row handler, such as one thrown by InitDataReader, end the
            ' import with ErrorImport. Rows added before the error stay in the table.
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            Result = ImportDataResult.ErrorImport

        End Try
        ' The final counts are reported even after a stop or an error, since both paths fall
        ' through to here.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, Me.iCount, Me.iAdd))
        Return Result
    End Function

    ''' <summary>
    ''' Unlike the TypeSymbole import, this one also reads older sources, from SSPinsert_Article
    ''' ordered by Dossier. No material check is made, so any row with a new key is added.
    ''' </summary>
    Public Function ImportInsReferenceArticle() As ImportDataResult
        Dim Result As ImportDataResult = ImportDataResult.Success

        Dim SQLString As String = String.Empty
        Dim SourceTableName As String = String.Empty

        Select Case m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SQLString = "SELECT * FROM pIns_Reference_Article ORDER BY FolderPath"
                SourceTableName = "pIns_Reference_Article"
            Case Else
                SQLString = "SELECT * FROM SSPinsert_Article ORDER BY Dossier"
                SourceTableName = "SSPinsert_Article"
        End Select

        Try
            iAdd = 0
            iCount = 0

            ' Loading and accepting inside the Try means a GetData failure here is reported
            ' through DataError and ErrorImport.
            TblInsArticle = DaInsArticle.GetData()
            TblInsArticle.AcceptChanges()

            If Me.InitDataReader(SQLString, SourceTableName) = ImportDataResult.Success Then
                m_sRowsCount = Me.m_DataTableSource.Rows.Count

                Dim I As Integer
                Dim FolderPath, DwgName, Tarif, NoArticle As String
                FolderPath = String.Empty
                DwgName = String.Empty
                Tarif = String.Empty
                NoArticle = String.Empty

                Dim DataRow As DsPinsert.pIns_Reference_ArticleRow = Nothing
                RaiseEvent StartImport(Me.m_DataTableSource.Rows.Count)
                For I = 0 To Me.m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport Then Exit For

                        ' For versions other than 2015 and 2025, DwgName, FolderPath and Tarif are
                        ' not read. They keep the value they held on the previous pass, starting
                        ' from String.Empty. Among the key columns, only NoArticle then comes from
                        ' the current row.
                        Select Case m_DbSourceVersion
                            Case "2015.00.00", "2025.00.00"
                                DwgName = Me.m_DataTableSource.Rows(I)("DwgName").ToString
                                FolderPath = Me.m_DataTableSource.Rows(I)("FolderPath").ToString
                                Tarif = Me.m_DataTableSource.Rows(I)("Tarif").ToString
                        End Select
                        NoArticle = Me.m_DataTableSource.Rows(I)("NoArticle").ToString
                        ' The key check and the stored value both use the path returned by
                        ' FormatBiblioFolderPath, not the raw source text.
                        FolderPath = CsFileFolder.FormatBiblioFolderPath(FolderPath)

                        ' The order here (FolderPath, DwgName, Tarif, NoArticle) must match the
                        ' primary-key column order of TblInsArticle.
                        Dim _findTheseVals(3) As Object
                        _findTheseVals(0) = FolderPath
                        _findTheseVals(1) = DwgName
                        _findTheseVals(2) = Tarif
                        _findTheseVals(3) = NoArticle

                        If Not TblInsArticle.Rows.Contains(_findTheseVals) Then

                            DataRow = CType(TblInsArticle.NewRow(), DsPinsert.pIns_Reference_ArticleRow)
                            With DataRow
                                .FolderPath = FolderPath
                                .DwgName = DwgName
                                .Tarif = Tarif
                                .NoArticle = NoArticle

                                ' These columns are read for every source version, so older
                                ' layouts must also provide them under the same names.
                                .Désignation = Me.m_DataTableSource.Rows(I)("Désignation").ToString
                                .Dimension = Me.m_DataTableSource.Rows(I)("Dimension").ToString
                                .TexteEti = Me.m_DataTableSource.Rows(I)("TexteEti").ToString
                                ' A DBNull or non-numeric Qte throws here, and the row is reported
                                ' through DataRowError instead of being added.
                                .Qte = CType(Me.m_DataTableSource.Rows(I)("Qte"), Single)
                                .NoPrincipal = CType(Me.m_DataTableSource.Rows(I)("NoPrincipal"), Boolean)
                            End With

                            TblInsArticle.Rows.Add(DataRow)

                            iAdd += 1
                        End If
                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRow, iAdd, ex))
                    End Try
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If
        Catch ex As Exception

            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            Result = ImportDataResult.ErrorImport

        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, Me.iCount, Me.iAdd))
        Return Result

    End Function

    ''' <summary>
    ''' Older sources are read from SSPinsert_OptInsert ordered by Dossier. Rows are keyed on
    ''' FolderPath and DwgName only, so two source rows that differ in other columns produce a
    ''' single row.
    ''' </summary>
    Public Function ImportInsOptListInsert() As ImportDataResult
        Dim Result As ImportDataResult = ImportDataResult.Success

        Dim SQLString As String = String.Empty
        Dim SourceTableName As String = String.Empty

        Select Case m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SQLString = "SELECT * FROM pIns_Opt_ListInsert ORDER BY FolderPath"
                SourceTableName = "pIns_Opt_ListInsert"
            Case Else
                SQLString = "SELECT * FROM SSPinsert_OptInsert ORDER BY Dossier"
                SourceTableName = "SSPinsert_OptInsert"
        End Select

        Try
            iAdd = 0
            iCount = 0

            TblInsOptInsert = DaInsOptInsert.GetData()
            TblInsOptInsert.AcceptChanges()

            If Me.InitDataReader(SQLString, SourceTableName) = ImportDataResult.Success Then
                m_sRowsCount = Me.m_DataTableSource.Rows.Count

                Dim I As Integer
                Dim FolderPath, DwgName As String
                FolderPath = String.Empty
                DwgName = String.Empty

                Dim DataRow As DsPinsert.pIns_Opt_ListInsertRow = Nothing
                RaiseEvent StartImport(Me.m_DataTableSource.Rows.Count)
                For I = 0 To Me.m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport Then Exit For

                        ' For older versions FolderPath is not read from the row. It carries over
                        ' from the previous pass, starting from String.Empty, and is passed
                        ' through FormatBiblioFolderPath again.
                        Select Case m_DbSourceVersion
                            Case "2015.00.00", "2025.00.00"
                                FolderPath = Me.m_DataTableSource.Rows(I)("FolderPath").ToString
                        End Select
                        DwgName = Me.m_DataTableSource.Rows(I)("DwgName").ToString
                        FolderPath = CsFileFolder.FormatBiblioFolderPath(FolderPath)

                        ' The two key values must follow the primary-key column order of
                        ' TblInsOptInsert.
                        Dim _findTheseVals(1) As Object
                        _findTheseVals(0) = FolderPath
                        _findTheseVals(1) = DwgName

                        If Not TblInsOptInsert.Rows.Contains(_findTheseVals) Then

                            DataRow = CType(TblInsOptInsert.NewRow(), DsPinsert.pIns_Opt_ListInsertRow)
                            With DataRow
                                .FolderPath = FolderPath
                                .DwgName = DwgName

                                .DynBlockName = Me.m_DataTableSource.Rows(I)("DynBlockName").ToString
                                .OptExplode = CType(Me.m_DataTableSource.Rows(I)("OptExplode"), Boolean)
                                .OptMirror = CType(Me.m_DataTableSource.Rows(I)("OptMirror"), Boolean)
                                .OptMove = CType(Me.m_DataTableSource.Rows(I)("OptMove"), Boolean)
                                .OptMoveRef = CType(Me.m_DataTableSource.Rows(I)("OptMoveRef"), Boolean)
                                .OptRotate = CType(Me.m_DataTableSource.Rows(I)("OptRotate"), Boolean)
                                .XRef = CType(Me.m_DataTableSource.Rows(I)("XRef"), Double)
                                .YRef = CType(Me.m_DataTableSource.Rows(I)("YRef"), Double)

                                .OSMODE = CType(Me.m_DataTableSource.Rows(I)("OSMODE"), Integer)
                                .AUTOSNAP = CType(Me.m_DataTableSource.Rows(I)("AUTOSNAP"), Short)
                                ' POLARANG is converted to Double here, whereas the TypeSymbole
                                ' import converts its POLARANG to Integer.
                                .POLARANG = CType(Me.m_DataTableSource.Rows(I)("POLARANG"), Double)
                                .POLARMODE = CType(Me.m_DataTableSource.Rows(I)("POLARMODE"), Short)
                                .OSNAPCOORD = CType(Me.m_DataTableSource.Rows(I)("OSNAPCOORD"), Short)
                                .AcOsmode = CType(Me.m_DataTableSource.Rows(I)("AcOsmode"), Boolean)
                                .AcPolarAng = CType(Me.m_DataTableSource.Rows(I)("AcPolarAng"), Boolean)
                                .AcPTSmode = CType(Me.m_DataTableSource.Rows(I)("AcPTSmode"), Boolean)

                                ' The version-specific flags and insertion-item fields are filled
                                ' only for 2015 and 2025 sources.
                                Select Case m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .IsSoudure = CType(Me.m_DataTableSource.Rows(I)("IsSoudure"), Boolean)
                                        .IsDynamic = CType(Me.m_DataTableSource.Rows(I)("IsDynamic"), Boolean)
                                        .InsToLayer = CType(Me.m_DataTableSource.Rows(I)("InsToLayer"), Boolean)
                                        .InsItemUse = CType(Me.m_DataTableSource.Rows(I)("InsItemUse"), Integer)
                                        .InsItemName = Me.m_DataTableSource.Rows(I)("InsItemName").ToString
                                End Select

                            End With

                            TblInsOptInsert.Rows.Add(DataRow)

                            iAdd += 1
                        End If
                    Catch ex As Exception
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRow, iAdd, ex))
                    End Try
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If
        Catch ex As Exception

            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            Result = ImportDataResult.ErrorImport

        End Try
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(Result, Me.iCount, Me.iAdd))
        Return Result
    End Function

    ''' <summary>
    ''' The function returns True when there is nothing to save or the save succeeds, and False
    ''' after any exception. ShowMessage only controls whether the error is also shown in a message
    ''' box.
    ''' </summary>
    Public Function UpdateInsMateriel(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsMateriel = True
        Try
            ' GetChanges returns Nothing when no row is Added, Modified or Deleted, hence the null
            ' check. The adapter works on that returned copy, so the rows in TblInsMateriel itself
            ' keep their change state after a successful save.
            Dim _DataTable As DsPinsert.pIns_MaterielDataTable = Me.TblInsMateriel.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsMateriel.Update(_DataTable)

                End If
            End If
        Catch ex As Exception
            UpdateInsMateriel = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste Materiel !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same save pattern for the material options table through DaInsOptMateriel; returns False
    ''' only after an exception.
    ''' </summary>
    Public Function UpdateInsOptMateriel(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsOptMateriel = True
        Try
            Dim _DataTable As DsPinsert.pIns_Opt_MaterielDataTable = Me.TblInsOptMateriel.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsOptMateriel.Update(_DataTable)
                End If
            End If
        Catch ex As Exception
            UpdateInsOptMateriel = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de la liste Materiel !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same save pattern for TblInsType through DaInsType; returns True when no changes are
    ''' pending.
    ''' </summary>
    Public Function UpdateInsType(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsType = True
        Try
            Dim _DataTable As DsPinsert.pIns_TypeDataTable = Me.TblInsType.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsType.Update(_DataTable)

                End If
            End If
        Catch ex As Exception
            UpdateInsType = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste de Type !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same save pattern for TblInsOptType through DaInsOptType; the error message is shown only
    ''' when ShowMessage is True.
    ''' </summary>
    Public Function UpdateInsOptType(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsOptType = True
        Try
            Dim _DataTable As DsPinsert.pIns_Opt_TypeDataTable = Me.TblInsOptType.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsOptType.Update(_DataTable)

                End If
            End If
        Catch ex As Exception
            UpdateInsOptType = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de la liste de Type !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same save pattern for TblInsTypeSymbole through DaInsTypeSymbole.
    ''' </summary>
    Public Function UpdateInsTypeSymbole(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsTypeSymbole = True
        Try
            Dim _DataTable As DsPinsert.pIns_TypeSymboleDataTable = Me.TblInsTypeSymbole.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsTypeSymbole.Update(_DataTable)
                End If
            End If
        Catch ex As Exception
            UpdateInsTypeSymbole = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste de Type Symbole !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' This saves the rows added by ImportInsOptTypeSymbole, since that import marks the loaded
    ''' rows Unchanged before adding new ones.
    ''' </summary>
    Public Function UpdateInsOptTypeSymbole(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsOptTypeSymbole = True
        Try
            Dim _DataTable As DsPinsert.pIns_Opt_TypeSymboleDataTable = Me.TblInsOptTypeSymbole.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsOptTypeSymbole.Update(_DataTable)
                End If
            End If
        Catch ex As Exception
            UpdateInsOptTypeSymbole = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options de la liste de Type Symbole !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves TblInsArticle through DaInsArticle, the pair used by ImportInsReferenceArticle.
    ''' </summary>
    Public Function UpdateInsReferenceArticle(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsReferenceArticle = True
        Try
            Dim _DataTable As DsPinsert.pIns_Reference_ArticleDataTable = Me.TblInsArticle.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsArticle.Update(_DataTable)
                End If
            End If
        Catch ex As Exception
            UpdateInsReferenceArticle = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Références d'Article !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves TblInsOptInsert through DaInsOptInsert, the pair used by ImportInsOptListInsert.
    ''' </summary>
    Public Function UpdateInsOptListInsert(ByVal ShowMessage As Boolean) As Boolean
        UpdateInsOptListInsert = True
        Try
            Dim _DataTable As DsPinsert.pIns_Opt_ListInsertDataTable = Me.TblInsOptInsert.GetChanges()
            If _DataTable IsNot Nothing Then
                If _DataTable.Count > 0 Then
                    Me.DaInsOptInsert.Update(_DataTable)
                End If
            End If
        Catch ex As Exception
            UpdateInsOptListInsert = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Options d'insertion !." & vbCrLf & vbCrLf & ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' An empty TblInsMateriel gives False without a key lookup. Otherwise the key order CFC,
    ''' Materiel must match the table's primary-key columns for Contains to match correctly.
    ''' </summary>
    Private Function ExistInsMateriel(ByVal CFC As String, ByVal Materiel As String) As Boolean
        If Me.TblInsMateriel.Rows.Count > 0 Then
            Dim _findTheseVals(1) As Object
            _findTheseVals(0) = CFC
            _findTheseVals(1) = Materiel

            Return Me.TblInsMateriel.Rows.Contains(_findTheseVals)
        End If
        Return False
    End Function

#End Region

#Region "Evènements"

#End Region

End Class
