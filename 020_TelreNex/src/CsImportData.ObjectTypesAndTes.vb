' Copies reference rows from a source database into the typed local tables for object types,
' object type names, calibration and the TES diameter tables, then saves the new rows back through
' table adapters. Each Import function follows the same path. It resets the shared counters iAdd
' and iCount, reloads its target table from its adapter, and lets InitDataReader fill
' m_DataTableSource with the source rows. It then appends only the rows whose primary key is not
' yet present, raising StartImport, DataRowAdd, DataRowError and EndImport so a caller can follow
' progress or cancel through m_StopImport. The matching Update function must run after its Import,
' because it persists only the rows the Import left in the Added state. Option Compare Text makes
' the string comparisons in this file, such as the version Select Case, ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Data
Imports TelreNex.DsAcDimTubes
Imports TelreNex.DsAcCadNorm
Imports TelreNex.DsAcDatas


Partial Public Class CsImportData

    'Fonctions pour la Cad Norm
    Public Function UpdateCadNorm_Categorie(ByVal ShowMessage As Boolean) As Boolean
        ' Assigning the function name sets the default result, so the function returns True unless
        ' the Catch below runs; nothing to save also counts as success.
        UpdateCadNorm_Categorie = True

        Try
            ' GetChanges returns a table holding only added, modified or deleted rows, or Nothing
            ' when the table has no pending changes, so the adapter is never handed unchanged
            ' rows.
            Dim dt As DsAcCadNorm.CadNorm_CategorieDataTable = CType(TblCadNorm_Categorie.GetChanges, DsAcCadNorm.CadNorm_CategorieDataTable)
            ' Both the Nothing test and the Count test are needed: Nothing means no changes at
            ' all, and the Update call is skipped in either case.
            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    ' The adapter works on the change copy, not on TblCadNorm_Categorie itself,
                    ' and sends the corresponding INSERT, UPDATE or DELETE commands for each row
                    ' in it.
                    DaCadNorm_Categorie.Update(dt)
                End If
            End If
        Catch ex As Exception
            ' Any failure, such as a constraint violation or a lost connection, is turned into a
            ' False result instead of being rethrown, so callers must test the return value.
            UpdateCadNorm_Categorie = False
            ' ShowMessage lets a batch caller suppress the dialog and handle the False result
            ' itself.
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Categorie !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function


    ''' <summary>
    ''' Importe la table Prp_ObjectsTypes
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrpObjectsTypes() As ImportDataResult
        ' The result stays Success unless the outer Catch fires; per-row failures are reported
        ' through DataRowError and do not change it.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            ' iAdd and iCount are class-level counters shared by every Import function, so they
            ' must be reset here or the previous import's totals would leak into this one's
            ' events.
            iAdd = 0
            iCount = 0
            ' Reloading the target table from the database gives the duplicate check below the
            ' current contents, so rows already stored are not inserted twice.
            TblPrpObjectsTypes = DaPrpObjectsTypes.GetData
            ' Marking every loaded row as Unchanged means that, afterwards, only the rows appended
            ' by this loop show up in GetChanges when UpdatePrpObjectsTypes runs.
            TblPrpObjectsTypes.AcceptChanges()
            ' InitDataReader fills m_DataTableSource with the result of the query. When it reports
            ' anything other than Success, the loop is skipped and the method still ends with
            ' Success and zero counts.
            If InitDataReader("SELECT * FROM Prp_ObjectsTypes", "Prp_ObjectsTypes") = ImportDataResult.Success Then
                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim ObjectType As String = String.Empty
                ' Declared outside the loop so the per-row Catch can pass it to DataRowError; it
                ' holds the most recently created row, or Nothing if no row has been created yet.
                Dim DataRowPrpObjectsTypesNew As DsAcDatas.Prp_ObjectsTypesRow = Nothing
                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                ' The With block makes the .Rows references inside the loop read from the source
                ' table, while the target table is always named in full.
                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            ' m_StopImport is checked at the top of each iteration, so a stop
                            ' request takes effect before the next row. Exit For also skips the
                            ' iCount increment, so a stop before the fourth row leaves iCount at
                            ' 3.
                            If m_StopImport = True Then
                                Exit For
                            End If
                            'Assign the table variable with the data row
                            ObjectType = .Rows(iTemp)("ObjectType").ToString
                            ' Contains searches by the target table's primary key, here the single
                            ' ObjectType value. For example, if the source has 5 rows and 2 keys
                            ' already exist, 3 rows are added, iAdd ends at 3 and iCount at 5.
                            If TblPrpObjectsTypes.Rows.Contains(New Object() {ObjectType}) = False Then
                                ' NewRow only creates a detached row with the table's schema; it
                                ' does not join the table until Rows.Add succeeds.
                                DataRowPrpObjectsTypesNew = TblPrpObjectsTypes.NewRow
                                DataRowPrpObjectsTypesNew.ObjectType = ObjectType
                                ' Add the row to the datatable
                                TblPrpObjectsTypes.Rows.Add(DataRowPrpObjectsTypesNew)
                                ' iAdd counts only rows actually appended, so it never exceeds
                                ' iCount.
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            ' A failing row is reported and skipped, and the loop continues with
                            ' the next source row; the second argument is the number of rows added
                            ' so far, not the failing row's index.
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrpObjectsTypesNew, iAdd, ex))
                        End Try
                        ' iCount advances for every processed source row, whether it was added,
                        ' skipped as a duplicate or failed, so DataRowAdd can report progress
                        ' against the StartImport total.
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            ' Failures outside the row loop, such as GetData or InitDataReader throwing, end the
            ' import and are reported once with ErrorImport.
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        ' EndImport is raised on every path, success or error, carrying the final counts, so
        ' listeners can always close their progress display.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function

    ''' <summary>
    ''' Importe la table Prp_ObjectType
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrpObjectType() As ImportDataResult
        ' Same import pattern as ImportPrpObjectsTypes, keyed on TypeName and copying several
        ' descriptive columns.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            ' The freshly loaded object type names become the reference set for the duplicate test
            ' on TypeName.
            TblPrpObjectType = DaPrpObjectType.GetData
            TblPrpObjectType.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_ObjectType", "Prp_ObjectType") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim TypeName As String = String.Empty
                ' Holds the last Prp_ObjectTypeRow created, which is what DataRowError receives if
                ' a later step in the same iteration throws.
                Dim DataRowPrpConstantesToImport As DsAcDatas.Prp_ObjectTypeRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            'Assign the table variable with the data row
                            TypeName = .Rows(iTemp)("TypeName").ToString
                            ' The key is TypeName alone, so two source rows with the same TypeName
                            ' but different ObjectType values keep only the first.
                            If TblPrpObjectType.Rows.Contains(New Object() {TypeName}) = False Then
                                DataRowPrpConstantesToImport = TblPrpObjectType.NewRow
                                With DataRowPrpConstantesToImport
                                    .TypeName = TypeName
                                    ' The source ObjectType is copied as text through ToString, so
                                    ' a DBNull value becomes an empty string.
                                    .ObjectType = m_DataTableSource.Rows(iTemp)("ObjectType").ToString
                                    .Prefix = m_DataTableSource.Rows(iTemp)("Prefix").ToString
                                    .FirstDiamètre = m_DataTableSource.Rows(iTemp)("FirstDiamètre").ToString
                                    .Unité = m_DataTableSource.Rows(iTemp)("Unité").ToString
                                    ' Tarif is only read when the source database reports version
                                    ' 2015.00.00 or 2025.00.00; for any other version the column
                                    ' is left as NewRow initialised it.
                                    Select Case m_DbSourceVersion
                                        Case "2015.00.00", "2025.00.00"
                                            ' Reading Tarif only under these versions keeps the
                                            ' column lookup away from sources whose Prp_ObjectType
                                            ' table has no Tarif column, where the lookup would
                                            ' throw.
                                            .Tarif = m_DataTableSource.Rows(iTemp)("Tarif").ToString
                                    End Select
                                End With
                                'Add the row to the datatable
                                TblPrpObjectType.Rows.Add(DataRowPrpConstantesToImport)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrpConstantesToImport, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)

                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function

    ''' <summary>
    ''' Importe la table Prp_Calibrage
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrpCalibrage() As ImportDataResult
        ' Same import pattern, but calibration rows are identified by a two-part key.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            TblPrpCalibrage = DaPrpCalibrage.GetData
            TblPrpCalibrage.AcceptChanges()

            ' The whole Prp_Calibrage source table is read, and filtering happens row by row
            ' against the local table.
            If InitDataReader("SELECT * FROM Prp_Calibrage", "Prp_Calibrage") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim TypeName As String = String.Empty
                ' Diamètre is kept as text here, unlike the TES tables where it is converted to
                ' Double, because it forms part of a string key with TypeName.
                Dim Diamètre As String = String.Empty
                Dim DataRowPrpCalibrageNew As DsAcDatas.Prp_CalibrageRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            TypeName = .Rows(iTemp)("TypeName").ToString
                            Diamètre = .Rows(iTemp)("Diamètre").ToString
                            ' The array order must match the order of the primary key columns on
                            ' Prp_Calibrage; the pair TypeName and Diamètre must be new for the
                            ' row to be added.
                            If TblPrpCalibrage.Rows.Contains(New Object() {TypeName, Diamètre}) = False Then
                                ' fill the new row with datas                       
                                DataRowPrpCalibrageNew = TblPrpCalibrage.NewRow
                                DataRowPrpCalibrageNew.TypeName = TypeName
                                DataRowPrpCalibrageNew.Diamètre = Diamètre
                                ' CDbl throws on DBNull or non-numeric text, which sends this
                                ' source row to DataRowError; the half-filled row was never added,
                                ' so the table is unchanged.
                                DataRowPrpCalibrageNew.Débit = CDbl(m_DataTableSource.Rows(iTemp)("Débit"))
                                ' NoArticle is copied as text, so a null article number becomes an
                                ' empty string rather than an error.
                                DataRowPrpCalibrageNew.NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                ' Add the row to the datatable
                                TblPrpCalibrage.Rows.Add(DataRowPrpCalibrageNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrpCalibrageNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function


    ''' <summary>
    ''' Saves the rows appended by ImportPrpObjectsTypes; returns False on failure and shows a
    ''' dialog only when ShowMessage is True.
    ''' </summary>
    Public Function UpdatePrpObjectsTypes(ByVal ShowMessage As Boolean) As Boolean
        UpdatePrpObjectsTypes = True
        Try
            ' The CType conversion works because GetChanges on a typed table returns a copy of the
            ' same typed table class.
            Dim dt As DsAcDatas.Prp_ObjectsTypesDataTable = CType(TblPrpObjectsTypes.GetChanges, DsAcDatas.Prp_ObjectsTypesDataTable)
            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaPrpObjectsTypes.Update(dt)
                End If
            End If
        Catch ex As Exception
            UpdatePrpObjectsTypes = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Types d'Objets !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the rows appended by ImportPrpObjectType, with the same True default and error
    ''' handling as the other Update functions.
    ''' </summary>
    Public Function UpdatePrpObjectType(ByVal ShowMessage As Boolean) As Boolean
        UpdatePrpObjectType = True
        Try
            Dim dt As DsAcDatas.Prp_ObjectTypeDataTable = CType(TblPrpObjectType.GetChanges, DsAcDatas.Prp_ObjectTypeDataTable)
            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    ' Only the change copy is sent, so calling this before ImportPrpObjectType has
                    ' loaded and filled TblPrpObjectType has nothing of the import to save.
                    DaPrpObjectType.Update(dt)
                End If
            End If
        Catch ex As Exception
            UpdatePrpObjectType = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Noms de Type d'Objet !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Persists new calibration rows; it follows the same GetChanges, count test and adapter Update
    ''' sequence.
    ''' </summary>
    Public Function UpdatePrpCalibrage(ByVal ShowMessage As Boolean) As Boolean
        UpdatePrpCalibrage = True

        Try
            ' Returns Nothing when ImportPrpCalibrage added no rows, which leads straight to a
            ' True result.
            Dim dt As DsAcDatas.Prp_CalibrageDataTable = CType(TblPrpCalibrage.GetChanges, DsAcDatas.Prp_CalibrageDataTable)
            If Not (dt Is Nothing) Then
                If dt.Count > 0 Then
                    DaPrpCalibrage.Update(dt)
                End If
            End If
        Catch ex As Exception
            UpdatePrpCalibrage = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Calibres !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Function
#Region "TES"
    ''' <summary>
    ''' Importe la table Prp_EuTpe
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrp_EuTpe() As ImportDataResult
        ' TES import for the base table keyed by a numeric diameter, with the same event and
        ' counter contract as the other imports.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            ' The existing diameters loaded here are the reference set for the numeric key test in
            ' the loop.
            TblPrp_EuTpe = DaPrp_EuTpe.GetData
            TblPrp_EuTpe.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_EuTpe", "Prp_EuTpe") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                ' Declared as Double because this table's primary key is the numeric diameter, so
                ' the lookup value must have the key column's type.
                Dim Diamètre As Double
                Dim DataRowPrp_EuTpeNew As DsAcDatas.Prp_EuTpeRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            Diamètre = CDbl(.Rows(iTemp)("Diamètre"))
                            ' This Contains overload takes a single key value, which fits a
                            ' one-column primary key. Matching is numeric, so source values 110
                            ' and 110.0 are the same key.
                            If TblPrp_EuTpe.Rows.Contains(Diamètre) = False Then
                                ' fill the new row with datas                       
                                DataRowPrp_EuTpeNew = TblPrp_EuTpe.NewRow

                                With DataRowPrp_EuTpeNew
                                    .Diamètre = Diamètre
                                    .NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                    ' The three welding values are converted with CDbl, and any
                                    ' null among them sends the row to DataRowError and leaves it
                                    ' unadded.
                                    .SoudureMirroir = CDbl(m_DataTableSource.Rows(iTemp)("SoudureMirroir"))
                                    .SoudureManchon = CDbl(m_DataTableSource.Rows(iTemp)("SoudureManchon"))
                                    .SoudureUnion = CDbl(m_DataTableSource.Rows(iTemp)("SoudureUnion"))
                                End With
                                ' Add the row to the datatable
                                TblPrp_EuTpe.Rows.Add(DataRowPrp_EuTpeNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            ' The reported row is the most recently created one, which may belong
                            ' to an earlier source row when the failure came before NewRow.
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrp_EuTpeNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function
    ''' <summary>
    ''' Importe la table Prp_EuTpeManchon
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrp_EuTpeManchon() As ImportDataResult
        ' Imports the sleeve table for the same diameter key; besides the key it copies only the
        ' article number and a drawing name.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            TblPrp_EuTpeManchon = DaPrp_EuTpeManchon.GetData
            TblPrp_EuTpeManchon.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_EuTpeManchon", "Prp_EuTpeManchon") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim Diamètre As Double
                ' The row type name differs in case from the table variable, which Visual Basic
                ' accepts because identifiers are not case-sensitive.
                Dim DataRowPrp_EuTpeManchonNew As DsAcDatas.Prp_EUTpeManchonRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            Diamètre = CDbl(.Rows(iTemp)("Diamètre"))
                            ' The duplicate test is by diameter only, so only the first source row
                            ' is kept for each diameter.
                            If TblPrp_EuTpeManchon.Rows.Contains(Diamètre) = False Then
                                ' fill the new row with datas                       
                                DataRowPrp_EuTpeManchonNew = TblPrp_EuTpeManchon.NewRow
                                DataRowPrp_EuTpeManchonNew.Diamètre = Diamètre
                                DataRowPrp_EuTpeManchonNew.NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                ' DwgName is copied as text with ToString, so a missing drawing
                                ' name is stored as an empty string.
                                DataRowPrp_EuTpeManchonNew.DwgName = m_DataTableSource.Rows(iTemp)("DwgName").ToString
                                ' Add the row to the datatable
                                TblPrp_EuTpeManchon.Rows.Add(DataRowPrp_EuTpeManchonNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrp_EuTpeManchonNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function
    ''' <summary>
    ''' Importe la table Prp_EuTpeUnion
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrp_EuTpeUnion() As ImportDataResult
        ' Imports the union table with the same diameter key, article number and drawing name
        ' columns as the sleeve table.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            TblPrp_EuTpeUnion = DaPrp_EuTpeUnion.GetData
            TblPrp_EuTpeUnion.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_EuTpeUnion", "Prp_EuTpeUnion") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim Diamètre As Double
                Dim DataRowPrp_EuTpeUnionNew As DsAcDatas.Prp_EuTpeUnionRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            Diamètre = CDbl(.Rows(iTemp)("Diamètre"))
                            ' Rows whose diameter already exists locally are counted in iCount but
                            ' not in iAdd, so a rerun on an imported database reports zero added.
                            If TblPrp_EuTpeUnion.Rows.Contains(Diamètre) = False Then
                                ' fill the new row with datas                       
                                DataRowPrp_EuTpeUnionNew = TblPrp_EuTpeUnion.NewRow
                                DataRowPrp_EuTpeUnionNew.Diamètre = Diamètre
                                DataRowPrp_EuTpeUnionNew.NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                DataRowPrp_EuTpeUnionNew.DwgName = m_DataTableSource.Rows(iTemp)("DwgName").ToString
                                ' Add the row to the datatable
                                TblPrp_EuTpeUnion.Rows.Add(DataRowPrp_EuTpeUnionNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrp_EuTpeUnionNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function
    ''' <summary>
    ''' Importe la table Prp_EuTpeSilent
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrp_EuTpeSilent() As ImportDataResult
        ' Imports the silent variant table, which has the same columns as Prp_EuTpe: diameter key,
        ' article number and three welding values.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            TblPrp_EuTpeSilent = DaPrp_EuTpeSilent.GetData
            TblPrp_EuTpeSilent.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_EuTpeSilent", "Prp_EuTpeSilent") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim Diamètre As Double
                Dim DataRowPrp_EuTpeSilentNew As DsAcDatas.Prp_EuTpeSilentRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            Diamètre = CDbl(.Rows(iTemp)("Diamètre"))
                            ' The same numeric single-key test as in ImportPrp_EuTpe applies, so
                            ' equal diameters match whatever their text form in the source.
                            If TblPrp_EuTpeSilent.Rows.Contains(Diamètre) = False Then
                                ' fill the new row with datas                       
                                DataRowPrp_EuTpeSilentNew = TblPrp_EuTpeSilent.NewRow

                                With DataRowPrp_EuTpeSilentNew
                                    .Diamètre = Diamètre
                                    .NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                    .SoudureMirroir = CDbl(m_DataTableSource.Rows(iTemp)("SoudureMirroir"))
                                    .SoudureManchon = CDbl(m_DataTableSource.Rows(iTemp)("SoudureManchon"))
                                    ' All three welding values must convert; if the last one
                                    ' fails, the row built so far is discarded because Rows.Add is
                                    ' never reached.
                                    .SoudureUnion = CDbl(m_DataTableSource.Rows(iTemp)("SoudureUnion"))
                                End With
                                ' Add the row to the datatable
                                TblPrp_EuTpeSilent.Rows.Add(DataRowPrp_EuTpeSilentNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrp_EuTpeSilentNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function
    ''' <summary>
    ''' Importe la table Prp_EuTpeSilentManchon
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ImportPrp_EuTpeSilentManchon() As ImportDataResult
        ' Imports the silent sleeve table, which has the same diameter, article number and drawing
        ' name columns as Prp_EuTpeManchon.
        Dim ImportResult As ImportDataResult = ImportDataResult.Success

        Try
            iAdd = 0
            iCount = 0
            TblPrp_EuTpeSilentManchon = DaPrp_EuTpeSilentManchon.GetData
            TblPrp_EuTpeSilentManchon.AcceptChanges()

            If InitDataReader("SELECT * FROM Prp_EuTpeSilentManchon", "Prp_EuTpeSilentManchon") = ImportDataResult.Success Then

                ' Count the number of row that we want to import
                m_sRowsCount = m_DataTableSource.Rows.Count
                Dim iTemp As Integer = 0
                Dim Diamètre As Double
                Dim DataRowPrp_EuTpeSilentManchonNew As DsAcDatas.Prp_EUTpeSilentManchonRow = Nothing

                ' Send event
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                With m_DataTableSource
                    For iTemp = 0 To .Rows.Count - 1
                        Try
                            If m_StopImport = True Then
                                Exit For
                            End If
                            ' Assign the table variable with the data row
                            Diamètre = CDbl(.Rows(iTemp)("Diamètre"))
                            ' Only unknown diameters are appended, so repeated imports leave
                            ' existing rows and their values untouched.
                            If TblPrp_EuTpeSilentManchon.Rows.Contains(Diamètre) = False Then
                                ' fill the new row with datas                       
                                DataRowPrp_EuTpeSilentManchonNew = TblPrp_EuTpeSilentManchon.NewRow
                                DataRowPrp_EuTpeSilentManchonNew.Diamètre = Diamètre
                                DataRowPrp_EuTpeSilentManchonNew.NoArticle = m_DataTableSource.Rows(iTemp)("NoArticle").ToString
                                DataRowPrp_EuTpeSilentManchonNew.DwgName = m_DataTableSource.Rows(iTemp)("DwgName").ToString
                                ' Add the row to the datatable
                                TblPrp_EuTpeSilentManchon.Rows.Add(DataRowPrp_EuTpeSilentManchonNew)
                                iAdd += 1
                            End If
                        Catch ex As Exception
                            RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(DataRowPrp_EuTpeSilentManchonNew, iAdd, ex))
                        End Try
                        iCount += 1
                        RaiseEvent DataRowAdd(iAdd, iCount)
                    Next
                End With
            End If
        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportResult = ImportDataResult.ErrorImport
        End Try

        ' The counts in EndImport reflect only this table, because iAdd and iCount were reset at
        ' the start of this function.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportResult, iCount, iAdd))
        Return ImportResult

    End Function

#End Region

End Class
