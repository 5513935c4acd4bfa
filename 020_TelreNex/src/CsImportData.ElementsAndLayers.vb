Option Compare Text
Option Strict Off
Option Explicit On

Imports MelviBex

Imports TelreNex.DsAcDatasTableAdapters
Imports TelreNex.DsAcLyIsolTableAdapters
Imports TelreNex.DsAcLyConvertTableAdapters

Partial Public Class CsImportData

#Region "Datas Elements MDB"


#End Region

#Region "Datas Layers for Isolation"

#End Region

#Region "Datas Layers Convert"

#End Region

#Region "Power Import"


#End Region

#Region "Import Elements Datas"

    Public Function ImportmCsl_Cotes() As ImportDataResult
        Dim retValue As ImportDataResult = ImportDataResult.Success
        Dim SqlSource As String = String.Empty
        Dim TableSource As String = String.Empty

        ' Option Compare Text makes this Select Case match without regard to case. Versions
        ' 2015.00.00 and 2025.00.00 read mCsl_Cotes, and every other version value falls back to
        ' the CsCotes table.
        Select Case Me.m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SqlSource = "SELECT * FROM mCsl_Cotes ORDER BY Catégorie"
                TableSource = "mCsl_Cotes"
            Case Else
                SqlSource = "SELECT * FROM CsCotes ORDER BY Catégorie"
                TableSource = "CsCotes"
        End Select

        Try
            ' iAdd and iCount are class-level counters shared by the import methods. They are
            ' reset here before StartImport, so each import reports only its own rows.
            iAdd = 0
            iCount = 0
            TblmCsl_Cotes = DamCsl_Cotes.GetData
            ' AcceptChanges marks every loaded row as Unchanged. A later GetChanges in
            ' UpdatemCsl_Cotes then returns only the rows this import adds, not the ones already
            ' stored.
            TblmCsl_Cotes.AcceptChanges()

            ' When InitDataReader does not report Success, StartImport and the row loop are
            ' skipped. The counters stay at zero, and EndImport still fires with Success.
            If Me.InitDataReader(SqlSource, TableSource) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count

                Dim Categorie As String = String.Empty
                Dim Matériel As String = String.Empty
                Dim Type As String = String.Empty
                Dim NoArticle As String = String.Empty
                Dim LkToR As String = String.Empty

                Dim dom As DsAcDatas.mCsl_CotesRow = Nothing

                ' Reports the total number of source rows before any row is read, so a listener
                ' can size its progress display from this value.
                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                For iRow As Integer = 0 To m_DataTableSource.Rows.Count - 1
                    Try
                        ' Exiting here also skips the iCount increment and DataRowAdd for this
                        ' row. After a stop, iCount therefore counts only the rows that were fully
                        ' visited.
                        If m_StopImport = True Then Exit For

                        Categorie = m_DataTableSource.Rows(iRow).Item("Catégorie").ToString
                        Matériel = m_DataTableSource.Rows(iRow).Item("Matériel").ToString
                        Type = m_DataTableSource.Rows(iRow).Item("Type").ToString
                        NoArticle = m_DataTableSource.Rows(iRow).Item("NoArticle").ToString

                        ' Under Option Compare Text, a Create value of "user" or "User" also
                        ' passes. Or does not short-circuit, so the Create column is read even
                        ' when m_ImportAlls is True. A row with any other Create value is kept
                        ' only when m_ImportAlls is True.
                        If m_DataTableSource.Rows(iRow).Item("Create").ToString = "USER" Or m_ImportAlls = True Then
                            ' These four values form the lookup key for Rows.Contains, which
                            ' searches the table's primary key. The array must have as many items
                            ' as there are key columns, in key order, or Contains throws and the
                            ' row is reported through DataRowError.
                            Dim newRow(3) As Object
                            newRow(0) = Categorie
                            newRow(1) = Matériel
                            newRow(2) = Type
                            newRow(3) = NoArticle

                            ' A row whose key is already present, either loaded from the target or
                            ' added earlier in this loop, is skipped and not updated. If the
                            ' source holds duplicates, only the first one in Catégorie order is
                            ' kept.
                            If TblmCsl_Cotes.Rows.Contains(newRow) = False Then

                                ' dom keeps the last row built. If a later row fails before
                                ' reaching NewRow, DataRowError receives that previous row, or
                                ' Nothing when no row has been built yet.
                                dom = DirectCast(TblmCsl_Cotes.NewRow(), DsAcDatas.mCsl_CotesRow)

                                dom.Catégorie = Categorie
                                dom.Materiel = Matériel
                                dom.Type = Type
                                dom.NoArticle = NoArticle
                                dom.Dimension = m_DataTableSource.Rows(iRow).Item("Dimension").ToString
                                ' CDbl throws on DBNull or non-numeric text. The per-row Catch
                                ' reports the error, the half-filled row is never added, and the
                                ' loop goes on. Example: 10 source rows, of which 4 pass the
                                ' filter, 1 is already present and 1 has an empty d value, end
                                ' with iAdd 2 and iCount 10.
                                dom.d = CDbl(m_DataTableSource.Rows(iRow).Item("d"))
                                dom.d1 = CDbl(m_DataTableSource.Rows(iRow).Item("d1"))
                                dom.A = CDbl(m_DataTableSource.Rows(iRow).Item("A"))
                                dom.X1 = CDbl(m_DataTableSource.Rows(iRow).Item("X1"))
                                dom.X2 = CDbl(m_DataTableSource.Rows(iRow).Item("X2"))
                                dom.X3 = CDbl(m_DataTableSource.Rows(iRow).Item("X3"))
                                dom.H0 = CDbl(m_DataTableSource.Rows(iRow).Item("H0"))
                                dom.h = CDbl(m_DataTableSource.Rows(iRow).Item("h"))
                                dom.h1 = CDbl(m_DataTableSource.Rows(iRow).Item("h1"))
                                dom.K1 = CDbl(m_DataTableSource.Rows(iRow).Item("K1"))
                                dom.K2 = CDbl(m_DataTableSource.Rows(iRow).Item("K2"))
                                dom.K3 = CDbl(m_DataTableSource.Rows(iRow).Item("K3"))
                                dom.r = CDbl(m_DataTableSource.Rows(iRow).Item("r"))
                                dom.Angle = CDbl(m_DataTableSource.Rows(iRow).Item("Angle"))

                                dom.Create = m_DataTableSource.Rows(iRow).Item("Create").ToString

                                ' Rows.Add leaves the row in the Added state, which is what
                                ' GetChanges in the update methods picks up.
                                TblmCsl_Cotes.Rows.Add(dom)

                                iAdd += 1
                            End If
                        End If

                    Catch ex As Exception
                        ' The iAdd passed here is the number of rows added before the failing one;
                        ' the failing row itself is not counted.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(dom, iAdd, ex))
                    End Try

                    ' iCount rises for every row visited, whether it was added, filtered out,
                    ' already present or failed. DataRowAdd therefore reports progress as iAdd out
                    ' of iCount.
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If

        Catch ex As Exception
            ' This Catch handles failures outside the row loop, such as GetData or InitDataReader
            ' throwing. Rows added before the failure stay in TblmCsl_Cotes.
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            retValue = ImportDataResult.ErrorImport
        End Try

        ' EndImport fires on every path (normal end, stop request or outer error) and carries the
        ' final result and counters.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(retValue, iCount, iAdd))

        Return retValue
    End Function
    ''' <summary>
    ''' Follows the same flow as ImportmCsl_Cotes, loading radiator dimension rows into
    ''' TblmRad_Cotes with the same USER filter, but the key is NoArticle alone.
    ''' </summary>
    Public Function ImportmRad_Cotes() As ImportDataResult
        Dim retValue As ImportDataResult = ImportDataResult.Success
        Dim SqlSource As String = String.Empty
        Dim TableSource As String = String.Empty

        ' Versions 2015.00.00 and 2025.00.00 read mRad_Cotes, and any other version reads RdCotes.
        ' Both queries sort by NoArticle, which decides which duplicate is kept first.
        Select Case Me.m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SqlSource = "SELECT * FROM mRad_Cotes ORDER BY NoArticle"
                TableSource = "mRad_Cotes"
            Case Else
                SqlSource = "SELECT * FROM RdCotes ORDER BY NoArticle"
                TableSource = "RdCotes"
        End Select

        Try
            iAdd = 0
            iCount = 0
            TblmRad_Cotes = DamRad_Cotes.GetData
            ' AcceptChanges keeps the loaded rows out of the set that UpdatemRad_Cotes later sends
            ' to the database.
            TblmRad_Cotes.AcceptChanges()

            If Me.InitDataReader(SqlSource, TableSource) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count

                Dim NoArticle As String = String.Empty
                Dim LkToR As String = String.Empty

                Dim drc As DsAcDatas.mRad_CotesRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                For iRow As Integer = 0 To m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport = True Then Exit For

                        NoArticle = m_DataTableSource.Rows(iRow).Item("NoArticle").ToString

                        If m_DataTableSource.Rows(iRow).Item("Create").ToString = "USER" Or m_ImportAlls = True Then
                            ' This is a one-item key, so Contains needs a single-column primary
                            ' key. Two source rows with the same NoArticle keep only the first one
                            ' read.
                            Dim newRow(0) As Object
                            newRow(0) = NoArticle

                            If TblmRad_Cotes.Rows.Contains(newRow) = False Then

                                drc = DirectCast(TblmRad_Cotes.NewRow(), DsAcDatas.mRad_CotesRow)

                                drc.NoArticle = NoArticle
                                drc.Désignation = m_DataTableSource.Rows(iRow).Item("Désignation").ToString
                                ' The CDbl and CShort reads throw on DBNull or non-numeric values.
                                ' Each failure drops only this row through the per-row Catch.
                                drc.Longueur = CDbl(m_DataTableSource.Rows(iRow).Item("Longueur"))
                                drc.Profondeur = CDbl(m_DataTableSource.Rows(iRow).Item("Profondeur"))
                                drc.Hauteur = CDbl(m_DataTableSource.Rows(iRow).Item("Hauteur"))
                                drc.DistanceMur = CDbl(m_DataTableSource.Rows(iRow).Item("DistanceMur"))
                                ' CShort also throws for values outside -32768 to 32767. Rtype
                                ' 40000, for example, fails the row instead of being truncated.
                                drc.Rtype = CShort(m_DataTableSource.Rows(iRow).Item("Rtype"))

                                drc.Create = m_DataTableSource.Rows(iRow).Item("Create").ToString

                                TblmRad_Cotes.Rows.Add(drc)

                                iAdd += 1
                            End If
                        End If

                    Catch ex As Exception
                        ' drc is the last row built, so a row that fails before NewRow reports the
                        ' previous one, or Nothing.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(drc, iAdd, ex))
                    End Try

                    iCount += 1
                    ' Progress is reported once per visited row, including the rows skipped as
                    ' duplicates or by the filter.
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If

        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            retValue = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(retValue, iCount, iAdd))

        Return retValue
    End Function

    ''' <summary>
    ''' Saves the rows added since the last AcceptChanges through DamCsl_Cotes. Returns True when
    ''' there is nothing to save. On failure it returns False and shows the error only when
    ''' ShowMessage is True, so callers without a UI can pass False.
    ''' </summary>
    Public Function UpdatemCsl_Cotes(ShowMessage As Boolean) As Boolean
        Dim Result As Boolean = True

        Try
            ' GetChanges returns Nothing when no row changed, and CType passes that through. The
            ' Nothing and Count checks then skip the adapter call.
            Dim ddl As DsAcDatas.mCsl_CotesDataTable = CType(TblmCsl_Cotes.GetChanges, DsAcDatas.mCsl_CotesDataTable)
            If ddl IsNot Nothing Then
                If ddl.Count > 0 Then
                    ' ImportmCsl_Cotes accepted the loaded rows, so only the rows it added reach
                    ' the database here.
                    DamCsl_Cotes.Update(ddl)
                End If
            End If

        Catch ex As Exception
            Result = False
            If ShowMessage = True Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des Côtes Eléments !." & vbCrLf & vbCrLf &
                            ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Return Result
    End Function
    ''' <summary>
    ''' Saves the radiator dimension rows added by ImportmRad_Cotes through DamRad_Cotes. It keeps
    ''' the same True, False and ShowMessage rules as UpdatemCsl_Cotes.
    ''' </summary>
    Public Function UpdatemRad_Cotes(ShowMessage As Boolean) As Boolean
        Dim Result As Boolean = True

        Try
            ' A Nothing result from GetChanges means no row was added, and the save is skipped
            ' while still returning True.
            Dim ddl As DsAcDatas.mRad_CotesDataTable = CType(TblmRad_Cotes.GetChanges, DsAcDatas.mRad_CotesDataTable)
            If ddl IsNot Nothing Then
                If ddl.Count > 0 Then
                    DamRad_Cotes.Update(ddl)
                End If
            End If

        Catch ex As Exception
            Result = False
            If ShowMessage = True Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des Côtes Radiateur !." & vbCrLf & vbCrLf &
                            ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Return Result
    End Function

#End Region

#Region "Import Layers for Isolation"

    ''' <summary>
    ''' Imports isolation group names into TblLayersGrpIsol. Unlike the dimension imports, there is
    ''' no Create or m_ImportAlls filter: every source group whose GroupeName is not yet present is
    ''' added.
    ''' </summary>
    Public Function ImportLayersGrpIsol() As ImportDataResult
        Dim retValue As ImportDataResult = ImportDataResult.Success
        Dim SqlSource As String = String.Empty
        Dim TableSource As String = String.Empty

        Select Case Me.m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SqlSource = "SELECT * FROM LyIsol_GroupeName"
                TableSource = "LyIsol_GroupeName"
            Case Else
                SqlSource = "SELECT * FROM LyIsol_GroupeName"
                TableSource = "LyIsol_GroupeName"
        End Select

        Try
            iAdd = 0
            iCount = 0
            TblLayersGrpIsol = DaLayersGrpIsol.GetData
            ' AcceptChanges marks the existing groups as Unchanged, so UpdateLayersGrpIsol later
            ' saves only the groups added here.
            TblLayersGrpIsol.AcceptChanges()

            If Me.InitDataReader(SqlSource, TableSource) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count

                Dim GroupeName As String = String.Empty

                Dim dl As DsAcLyIsol.LyIsol_GroupeNameRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                For iRow As Integer = 0 To m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport = True Then Exit For

                        GroupeName = m_DataTableSource.Rows(iRow).Item("GroupeName").ToString

                        Dim newRow(0) As Object
                        newRow(0) = GroupeName

                        ' The key is GroupeName alone. A group that already exists keeps its
                        ' stored Description, Owner and flags; they are not overwritten.
                        If TblLayersGrpIsol.Rows.Contains(newRow) = False Then

                            dl = DirectCast(TblLayersGrpIsol.NewRow(), DsAcLyIsol.LyIsol_GroupeNameRow)

                            With dl
                                .GroupeName = GroupeName
                                ' Only versions 2015.00.00 and 2025.00.00 copy the descriptive
                                ' columns. For any other version, the new row gets only
                                ' GroupeName, and its other columns keep their defaults.
                                Select Case Me.m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .Description = m_DataTableSource.Rows(iRow).Item("Description").ToString
                                        .Owner = m_DataTableSource.Rows(iRow).Item("Owner").ToString
                                        ' CBool and the Date conversion throw on DBNull or text
                                        ' that does not convert. Such a failure drops only this
                                        ' row through the per-row Catch.
                                        .DoNotDelete = CBool(m_DataTableSource.Rows(iRow).Item("DoNotDelete"))
                                        .DoNotModify = CBool(m_DataTableSource.Rows(iRow).Item("DoNotModify"))
                                        .Create = m_DataTableSource.Rows(iRow).Item("Create").ToString
                                        .Modified = CType(m_DataTableSource.Rows(iRow).Item("Modified"), Date)
                                        .Id = m_DataTableSource.Rows(iRow).Item("Id").ToString
                                End Select

                            End With

                            TblLayersGrpIsol.Rows.Add(dl)

                            iAdd += 1
                        End If

                    Catch ex As Exception
                        ' dl is the last row built, so a failure before NewRow reports the
                        ' previous group, or Nothing.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(dl, iAdd, ex))
                    End Try

                    ' iCount counts every visited group, added or not, so iAdd out of iCount shows
                    ' how many were new.
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If

        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            retValue = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(retValue, iCount, iAdd))

        Return retValue
    End Function

    ''' <summary>
    ''' Imports the layer names of each isolation group into TblLayersNameIsol. Each row is keyed on
    ''' the pair of GroupeName and the source Id column, and there is no Create filter.
    ''' </summary>
    Public Function ImportLayersNameIsol() As ImportDataResult
        Dim retValue As ImportDataResult = ImportDataResult.Success
        Dim SqlSource As String = String.Empty
        Dim TableSource As String = String.Empty

        Select Case Me.m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SqlSource = "SELECT * FROM LyIsol_LayersName ORDER BY GroupeName"
                TableSource = "LyIsol_LayersName"
            Case Else
                SqlSource = "SELECT * FROM LyIsol_LayersName ORDER BY GroupeName"
                TableSource = "LyIsol_LayersName"
        End Select

        Try
            iAdd = 0
            iCount = 0
            TblLayersNameIsol = DaLayersNameIsol.GetData
            ' AcceptChanges marks the existing layer rows as Unchanged, so only the rows this loop
            ' adds count as changes for UpdateLayersNameIsol.
            TblLayersNameIsol.AcceptChanges()

            If Me.InitDataReader(SqlSource, TableSource) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count

                Dim GroupeName As String = String.Empty
                Dim LayerName As String = String.Empty

                Dim dl As DsAcLyIsol.LyIsol_LayersNameRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                For iRow As Integer = 0 To m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport = True Then Exit For

                        GroupeName = m_DataTableSource.Rows(iRow).Item("GroupeName").ToString
                        ' LayerName holds the source Id column, not the LayerName column. The
                        ' LayerName column is copied separately below, and only for versions
                        ' 2015.00.00 and 2025.00.00.
                        LayerName = m_DataTableSource.Rows(iRow).Item("Id").ToString

                        ' This is a two-item key in GroupeName then Id order. The same Id under
                        ' two different groups gives two separate rows.
                        Dim newRow(1) As Object
                        newRow(0) = GroupeName
                        newRow(1) = LayerName

                        If TblLayersNameIsol.Rows.Contains(newRow) = False Then

                            dl = DirectCast(TblLayersNameIsol.NewRow(), DsAcLyIsol.LyIsol_LayersNameRow)

                            With dl
                                .GroupeName = GroupeName
                                .Id = LayerName
                                Select Case Me.m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        ' ItemUse goes through CShort, so DBNull or a value
                                        ' outside the Short range fails the whole row.
                                        .ItemUse = CShort(m_DataTableSource.Rows(iRow).Item("ItemUse"))
                                        .LayerName = m_DataTableSource.Rows(iRow).Item("LayerName").ToString
                                        .AliasName = m_DataTableSource.Rows(iRow).Item("AliasName").ToString
                                        .AliasGroupeName = m_DataTableSource.Rows(iRow).Item("AliasGroupeName").ToString
                                        .Description = m_DataTableSource.Rows(iRow).Item("Description").ToString
                                        .Owner = m_DataTableSource.Rows(iRow).Item("Owner").ToString
                                        .DoNotDelete = CBool(m_DataTableSource.Rows(iRow).Item("DoNotDelete"))
                                        .DoNotModify = CBool(m_DataTableSource.Rows(iRow).Item("DoNotModify"))
                                        .Create = m_DataTableSource.Rows(iRow).Item("Create").ToString
                                        ' The Modified conversion throws on DBNull, which drops
                                        ' the row even after the text columns were filled.
                                        .Modified = CType(m_DataTableSource.Rows(iRow).Item("Modified"), Date)
                                End Select
                            End With

                            TblLayersNameIsol.Rows.Add(dl)

                            iAdd += 1
                        End If

                    Catch ex As Exception
                        ' The reported row may be the partly filled row or, if the failure came
                        ' before NewRow, the previous one.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(dl, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If

        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            retValue = ImportDataResult.ErrorImport
        End Try

        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(retValue, iCount, iAdd))

        Return retValue
    End Function

    ''' <summary>
    ''' Saves the groups added by ImportLayersGrpIsol through DaLayersGrpIsol. Returns False on
    ''' failure and shows the message only when ShowMessage is True.
    ''' </summary>
    Public Function UpdateLayersGrpIsol(ShowMessage As Boolean) As Boolean
        Dim Result As Boolean = True

        Try
            ' When GetChanges returns Nothing, no group was added, and the method returns True
            ' without calling the adapter.
            Dim ddl As DsAcLyIsol.LyIsol_GroupeNameDataTable = CType(TblLayersGrpIsol.GetChanges, DsAcLyIsol.LyIsol_GroupeNameDataTable)
            If ddl IsNot Nothing Then
                If ddl.Count > 0 Then
                    DaLayersGrpIsol.Update(ddl)
                End If
            End If

        Catch ex As Exception
            Result = False
            If ShowMessage = True Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste d'isolation des groupes de Calques !." & vbCrLf & vbCrLf &
                            ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Saves the layer rows added by ImportLayersNameIsol through DaLayersNameIsol, following the
    ''' same rules as the other update methods.
    ''' </summary>
    Public Function UpdateLayersNameIsol(ShowMessage As Boolean) As Boolean
        Dim Result As Boolean = True

        Try
            ' Only the rows in the Added state are included, because the import accepted the
            ' loaded rows first.
            Dim ddl As DsAcLyIsol.LyIsol_LayersNameDataTable = CType(TblLayersNameIsol.GetChanges, DsAcLyIsol.LyIsol_LayersNameDataTable)
            If ddl IsNot Nothing Then
                If ddl.Count > 0 Then
                    DaLayersNameIsol.Update(ddl)
                End If
            End If

        Catch ex As Exception
            Result = False
            If ShowMessage = True Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste d'isolation des noms de Calques !." & vbCrLf & vbCrLf &
                            ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        Return Result
    End Function

#End Region

#Region "Import Layers Convertion"

    ''' <summary>
    ''' Imports layer conversion models into TblLyConvert_Model, keyed on ModelName. It follows the
    ''' same flow, absence of a Create filter and version rule as ImportLayersGrpIsol.
    ''' </summary>
    Public Function ImportLyConvert_Model() As ImportDataResult
        Dim retValue As ImportDataResult = ImportDataResult.Success
        Dim SqlSource As String = String.Empty
        Dim TableSource As String = String.Empty

        Select Case Me.m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                SqlSource = "SELECT * FROM CadNorm_LyConvert_Model"
                TableSource = "CadNorm_LyConvert_Model"
            Case Else
                SqlSource = "SELECT * FROM CadNorm_LyConvert_Model"
                TableSource = "CadNorm_LyConvert_Model"
        End Select

        Try
            iAdd = 0
            iCount = 0
            TblLyConvert_Model = DaLyConvert_Model.GetData
            ' AcceptChanges marks the loaded models as Unchanged, so only the models added below
            ' stand out as changes.
            TblLyConvert_Model.AcceptChanges()

            If Me.InitDataReader(SqlSource, TableSource) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count

                Dim ModelName As String = String.Empty

                Dim dl As DsAcLyConvert.CadNorm_LyConvert_ModelRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)
                For iRow As Integer = 0 To m_DataTableSource.Rows.Count - 1
                    Try
                        If m_StopImport = True Then Exit For

                        ModelName = m_DataTableSource.Rows(iRow).Item("ModelName").ToString

                        Dim newRow(0) As Object
                        newRow(0) = ModelName

                        ' A model already present keeps its stored values. Only models with a new
                        ' ModelName are added.
                        If TblLyConvert_Model.Rows.Contains(newRow) = False Then

                            dl = DirectCast(TblLyConvert_Model.NewRow(), DsAcLyConvert.CadNorm_LyConvert_ModelRow)

                            With dl
                                .ModelName = ModelName
                                ' Versions other than 2015.00.00 and 2025.00.00 fill only
                                ' ModelName. The remaining columns keep their defaults.
                                Select Case Me.m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .Description = m_DataTableSource.Rows(iRow).Item("Description").ToString
                                        .Owner = m_DataTableSource.Rows(iRow).Item("Owner").ToString
                                        .DoNotDelete = CBool(m_DataTableSource.Rows(iRow).Item("DoNotDelete"))
                                        .DoNotModify = CBool(m_DataTableSource.Rows(iRow).Item("DoNotModify"))
                                        .Create = m_DataTableSource.Rows(iRow).Item("Create").ToString
                                        .Modified = CType(m_DataTableSource.Rows(iRow).Item("Modified"), Date)
                                        .Id = m_DataTableSource.Rows(iRow).Item("Id").ToString
                                End Select
                            End With

                            TblLyConvert_Model.Rows.Add(dl)

                            iAdd += 1
                        End If

                    Catch ex As Exception
                        ' Each failed model is reported and skipped, and the loop continues with
                        ' the next source row.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(dl, iAdd, ex))
                    End Try

                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)
                Next
            End If

        Catch ex As Exception
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            retValue = ImportDataResult.ErrorImport
        End Try

        ' EndImport reports the final result together with the visited and added counts, including
        ' after a stop request.
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(retValue, iCount, iAdd))

        Return retValue
    End Function
#End Region

End Class
