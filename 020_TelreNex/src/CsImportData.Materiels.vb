Option Compare Text
Imports System.IO
Imports System.Data
Imports System.Windows.Forms

Imports MelviBex
Imports MelviBex.CalriBexConst
Imports System.Data.OleDb


Partial Public Class CsImportData

#Region "Variables Membres"

    'Table/Adapteur des Materiels 

#End Region

#Region "Events"


#End Region

#Region "ImportData -  Méthodes : Matériels"

    Public Function ImportMatMateriel() As ImportDataResult

        Dim iRow As Integer
        Dim iIndex As Integer
        Dim sNoSortieOld As String
        Dim sNoSortieNew As String
        Dim sTarif As String
        Dim sNoArticle As String
        Dim NewRow As DsDatas.sMat_MaterielRow

        ' The result starts as Success and is changed only by the outer Catch, so a row that fails
        ' inside the loop never turns the whole import into ErrorImport.
        ImportMatMateriel = ImportDataResult.Success
        Try


            ' iAdd and iCount are shared with the other Import methods and feed the progress
            ' events, so each import resets them to report only its own totals.
            iAdd = 0
            iCount = 0

            ' The existing destination rows are loaded first so that Contains can find keys that
            ' already exist. Accepting changes leaves only the rows added below as pending, which
            ' is what UpdateMatMateriel later picks up through GetChanges.
            TblMatMateriel = DaMatMateriel.GetData()
            TblMatMateriel.AcceptChanges()

            ' When InitDataReader does not return Success, the loop is skipped and StartImport is
            ' not raised. The method still returns Success, and EndImport reports zero rows.
            If InitDataReader("SELECT * FROM sMat_Matériel", "sMat_Matériel") = ImportDataResult.Success Then


                m_sRowsCount = m_DataTableSource.Rows.Count

                iIndex = 0
                ' Starting empty makes the first row's NoSortie count as a change, unless that
                ' NoSortie is itself empty.
                sNoSortieOld = String.Empty   'Initialise le Numéro Sortie
                sNoSortieNew = String.Empty   'Initialise le Numéro Sortie
                ' For source versions other than 2015.00.00 and 2025.00.00, sTarif is never read
                ' and stays empty, so every row is keyed with an empty Tarif.
                sTarif = String.Empty         'Initialise le Tarif
                sNoArticle = String.Empty     'Initialise le Numéro Article
                NewRow = Nothing


                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                ' iCount counts every source row handled, whether it was added, skipped or failed,
                ' while iAdd counts only the rows added to TblMatMateriel.
                For iRow = 0 To (m_DataTableSource.Rows.Count - 1)
                    Try
                        ' Leaving here skips iCount and DataRowAdd for the current row, so iCount
                        ' reports only rows that were completed.
                        If m_StopImport Then Exit For
                        sNoSortieNew = m_DataTableSource.Rows(iRow).Item("NoSortie").ToString

                        Select Case m_DbSourceVersion
                            Case "2015.00.00", "2025.00.00"
                                sTarif = m_DataTableSource.Rows(iRow).Item("Tarif").ToString
                        End Select

                        sNoArticle = m_DataTableSource.Rows(iRow).Item("NoArticle").ToString
                        

                        ' Under Option Compare Text this comparison ignores case, so "ab1" and
                        ' "AB1" continue the same run. Index is the row's position within a run of
                        ' consecutive source rows that share a NoSortie, in source order. For
                        ' example, NoSortie A, A, B, A gives Index 0, 1, 0, 0.
                        If sNoSortieOld <> sNoSortieNew Then 'N'a pas le même numéro de sortie donc c'est un nouvelle élément, on remet le compteur à zéro.
                            iIndex = 0
                            sNoSortieOld = sNoSortieNew
                        End If

                        ' Contains needs TblMatMateriel's primary key to be these three columns in
                        ' this order. A row whose key is already present, from the database or
                        ' from earlier in this import, is skipped, and only DataRowAdd is raised
                        ' for it.
                        If TblMatMateriel.Rows.Contains(New Object() {sNoSortieNew, sTarif, sNoArticle}) = False Then

                            NewRow = DirectCast(TblMatMateriel.NewRow(), DsDatas.sMat_MaterielRow)

                            With NewRow
                                .NoSortie = sNoSortieNew
                                .Tarif = sTarif
                                .NoArticle = sNoArticle

                                .Index = iIndex
                                .NoTarifCAN = CsStringConverter.ConvertToShort(m_DataTableSource.Rows(iRow).Item("NoTarifCAN").ToString, 0, 0)
                                .NoCAN = CsStringConverter.ConvertToSingle(m_DataTableSource.Rows(iRow).Item("NoCAN").ToString, 0, 0)
                                ' CDbl, CInt and CSng throw on DBNull or on non-numeric text. The
                                ' exception reaches the row Catch before Rows.Add, so the partly
                                ' filled row is never added and iAdd is unchanged.
                                .Qte = CDbl(m_DataTableSource.Rows(iRow).Item("Qte"))

                                .Désignation = m_DataTableSource.Rows(iRow).Item("Désignation").ToString
                                .Unité = m_DataTableSource.Rows(iRow).Item("Unité").ToString
                                .EDV = CInt(m_DataTableSource.Rows(iRow).Item("EDV"))
                                .Dimension = m_DataTableSource.Rows(iRow).Item("Dimension").ToString

                                ' Only these two source versions supply ObjectType, MQte and the
                                ' price columns; for any other version those fields of the new row
                                ' are left unassigned.
                                Select Case m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .ObjectType = m_DataTableSource.Rows(iRow).Item("ObjectType").ToString
                                        .MQte = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))
                                        .Majoration = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))


                                        .PrixNet = CSng(m_DataTableSource.Rows(iRow).Item("PrixNet"))
                                        .PrixBrut = CSng(m_DataTableSource.Rows(iRow).Item("PrixBrut"))
                                        .PrixPrefab = CSng(m_DataTableSource.Rows(iRow).Item("PrixPrefab"))
                                        .PrixTotal = CSng(m_DataTableSource.Rows(iRow).Item("PrixTotal"))

                                End Select
                            End With

                            TblMatMateriel.Rows.Add(NewRow)
                            iAdd += 1
                        End If
                        ' The index advances for skipped rows too, so a row's Index keeps matching
                        ' its position in the run even when earlier rows of that run already
                        ' existed. A row that throws before this line does not advance it.
                        iIndex += 1


                    Catch ex As Exception
                        ' Catching per row keeps one bad source row from ending the import; the
                        ' loop continues with the next row.
                        RaiseEvent DataRowError(Me, New ImportDataRowErrorEventArgs(NewRow, iAdd, ex))
                    End Try

                    ' DataRowAdd is raised once per source row, whether that row was added,
                    ' skipped or failed.
                    iCount += 1
                    RaiseEvent DataRowAdd(iAdd, iCount)

                Next

            End If


        Catch ex As Exception
            ' Reached for failures outside the per-row Try, such as loading TblMatMateriel or
            ' reading the source table.
            RaiseEvent DataError(Me, New ImportDataErrorEventArgs(ImportDataResult.ErrorImport, ex))
            ImportMatMateriel = ImportDataResult.ErrorImport
        End Try

        'Appeler à la fin d'un import de données
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportMatMateriel, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Copies sMat_Prefabrication into TblMatPrefabrication in the same way as ImportMatMateriel,
    ''' with the same events and counters. The key here is (NoSortie, Index), and Index is read from
    ''' the source rather than counted. Nothing reaches the database until UpdateMatPrefabrication
    ''' is called.
    ''' </summary>
    Public Function ImportMatPrefabrication() As ImportDataResult

        Dim iRow As Integer
        Dim iIndex As Integer
        Dim sNoSortieNew As String
        Dim sLongueur As String
        Dim NewRow As DsDatas.sMat_PrefabricationRow

        ImportMatPrefabrication = ImportDataResult.Success
        Try

            iAdd = 0
            iCount = 0

            TblMatPrefabrication = DaMatPrefabrication.GetData()
            TblMatPrefabrication.AcceptChanges()

            If InitDataReader("SELECT * FROM sMat_Prefabrication", "sMat_Prefabrication") = ImportDataResult.Success Then


                m_sRowsCount = m_DataTableSource.Rows.Count

                iIndex = 0

                sNoSortieNew = String.Empty   'Initialise le Numéro Sortie
                sLongueur = String.Empty   'Initialise le Longueur

                NewRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                For iRow = 0 To (m_DataTableSource.Rows.Count - 1)
                    Try
                        If m_StopImport Then Exit For
                        sNoSortieNew = m_DataTableSource.Rows(iRow).Item("NoSortie").ToString
                        ' Index must be read before Contains because it is part of the key. A
                        ' missing or non-numeric Index makes CInt throw, and the row goes to
                        ' DataRowError.
                        iIndex = CInt(m_DataTableSource.Rows(iRow).Item("Index"))


                        ' The key array must follow the primary key order of TblMatPrefabrication:
                        ' NoSortie, then Index.
                        If TblMatPrefabrication.Rows.Contains(New Object() {sNoSortieNew, iIndex}) = False Then
                            NewRow = DirectCast(TblMatPrefabrication.NewRow(), DsDatas.sMat_PrefabricationRow)

                            With NewRow
                                .NoSortie = sNoSortieNew
                                .Index = CInt(m_DataTableSource.Rows(iRow).Item("Index"))

                                .NoTarifCAN = CsStringConverter.ConvertToShort(m_DataTableSource.Rows(iRow).Item("NoTarifCAN").ToString, 0, 0)
                                .NoCAN = CsStringConverter.ConvertToSingle(m_DataTableSource.Rows(iRow).Item("NoCAN").ToString, 0, 0)
                                .NoArticle = m_DataTableSource.Rows(iRow).Item("NoArticle").ToString
                                .Qte = CDbl(m_DataTableSource.Rows(iRow).Item("Qte"))

                                .Désignation = m_DataTableSource.Rows(iRow).Item("Désignation").ToString
                                .Unité = m_DataTableSource.Rows(iRow).Item("Unité").ToString

                                .Dimension = m_DataTableSource.Rows(iRow).Item("Dimension").ToString
                                .NoTroncon = CsStringConverter.ConvertToInteger(m_DataTableSource.Rows(iRow).Item("NoTroncon").ToString, 0, 0)
                                ' Longueur may arrive as text with a leading "L =" label, so "L =
                                ' 1250" becomes "1250" before conversion. Under Option Compare
                                ' Text, Replace matches the label regardless of case. An empty
                                ' value skips the Replace and is passed to ConvertToDouble as it
                                ' is.
                                sLongueur = (m_DataTableSource.Rows(iRow).Item("Longueur").ToString)

                                If sLongueur.Length > 0 Then
                                    sLongueur = Replace(sLongueur, "L =", "").Trim
                                End If
                                .Longueur = CsStringConverter.ConvertToDouble(sLongueur, 0, 0)

                                ' For other source versions, Tarif, EDV, ObjectType, MQte,
                                ' Majoration and the prices are left unassigned on the new row.
                                Select Case m_DbSourceVersion
                                    Case "2015.00.00", "2025.00.00"
                                        .ObjectType = m_DataTableSource.Rows(iRow).Item("ObjectType").ToString
                                        .MQte = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))
                                        .Majoration = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))

                                        .Tarif = m_DataTableSource.Rows(iRow).Item("Tarif").ToString
                                        .EDV = CInt(m_DataTableSource.Rows(iRow).Item("EDV"))


                                        .PrixNet = CSng(m_DataTableSource.Rows(iRow).Item("PrixNet"))
                                        .PrixBrut = CSng(m_DataTableSource.Rows(iRow).Item("PrixBrut"))
                                        .PrixPrefab = CSng(m_DataTableSource.Rows(iRow).Item("PrixPrefab"))
                                        .PrixTotal = CSng(m_DataTableSource.Rows(iRow).Item("PrixTotal"))

                                End Select

                            End With

                            TblMatPrefabrication.Rows.Add(NewRow)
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
            ImportMatPrefabrication = ImportDataResult.ErrorImport

        End Try


        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportMatPrefabrication, iCount, iAdd))

    End Function

    ''' <summary>
    ''' Copies sMat_Debitage into TblMatDebitage with the same key (NoSortie, Index), counters,
    ''' events and Longueur handling as ImportMatPrefabrication. The rows are written to the
    ''' database afterwards by UpdateMatDebitage.
    ''' </summary>
    Public Function ImportMatDebitage() As ImportDataResult

        Dim iRow As Integer
        Dim iIndex As Integer
        Dim sNoSortieNew As String
        Dim sLongueur As String

        Dim NewRow As DsDatas.sMat_DebitageRow

        ImportMatDebitage = ImportDataResult.Success
        Try

            iAdd = 0
            iCount = 0

            TblMatDebitage = DaMatDebitage.GetData()
            TblMatDebitage.AcceptChanges()

            If InitDataReader("SELECT * FROM sMat_Debitage", "sMat_Debitage") = ImportDataResult.Success Then


                m_sRowsCount = m_DataTableSource.Rows.Count

                iIndex = 0

                sNoSortieNew = String.Empty   'Initialise le Numéro Sortie
                sLongueur = String.Empty   'Initialise le Longueur
                NewRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                For iRow = 0 To (m_DataTableSource.Rows.Count - 1)
                    Try
                        If m_StopImport Then Exit For
                        sNoSortieNew = m_DataTableSource.Rows(iRow).Item("NoSortie").ToString
                        iIndex = CInt(m_DataTableSource.Rows(iRow).Item("Index"))


                        ' The key order must match TblMatDebitage's primary key: NoSortie, then
                        ' Index.
                        If TblMatDebitage.Rows.Contains(New Object() {sNoSortieNew, iIndex}) = False Then
                            NewRow = DirectCast(TblMatDebitage.NewRow(), DsDatas.sMat_DebitageRow)

                            With NewRow
                                .NoSortie = sNoSortieNew
                                .Index = CInt(m_DataTableSource.Rows(iRow).Item("Index"))

                                .NoTarifCAN = CsStringConverter.ConvertToShort(m_DataTableSource.Rows(iRow).Item("NoTarifCAN").ToString, 0, 0)
                                .NoCAN = CsStringConverter.ConvertToSingle(m_DataTableSource.Rows(iRow).Item("NoCAN").ToString, 0, 0)
                                .NoArticle = m_DataTableSource.Rows(iRow).Item("NoArticle").ToString
                                .Qte = CDbl(m_DataTableSource.Rows(iRow).Item("Qte"))

                                .Désignation = m_DataTableSource.Rows(iRow).Item("Désignation").ToString
                                .Unité = m_DataTableSource.Rows(iRow).Item("Unité").ToString

                                .Dimension = m_DataTableSource.Rows(iRow).Item("Dimension").ToString
                                .NoTroncon = CsStringConverter.ConvertToInteger(m_DataTableSource.Rows(iRow).Item("NoTroncon").ToString, 0, 0)
                                sLongueur = (m_DataTableSource.Rows(iRow).Item("Longueur").ToString)

                                If sLongueur.Length > 0 Then
                                    ' Strips the "L =" label, matched without regard to case, so
                                    ' that only the number reaches ConvertToDouble.
                                    sLongueur = Replace(sLongueur, "L =", "").Trim
                                End If
                                .Longueur = CsStringConverter.ConvertToDouble(sLongueur, 0, 0)

                                ' Unlike ImportMatPrefabrication, these columns are read for every
                                ' source version. A source table lacking any of them makes each
                                ' row fail into DataRowError, so nothing is added.
                                .ObjectType = m_DataTableSource.Rows(iRow).Item("ObjectType").ToString
                                .MQte = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))
                                .Majoration = CDbl(m_DataTableSource.Rows(iRow).Item("MQte"))

                                .Tarif = m_DataTableSource.Rows(iRow).Item("Tarif").ToString
                                .EDV = CInt(m_DataTableSource.Rows(iRow).Item("EDV"))

                                .PrixNet = CSng(m_DataTableSource.Rows(iRow).Item("PrixNet"))
                                .PrixBrut = CSng(m_DataTableSource.Rows(iRow).Item("PrixBrut"))
                                .PrixPrefab = CSng(m_DataTableSource.Rows(iRow).Item("PrixPrefab"))
                                .PrixTotal = CSng(m_DataTableSource.Rows(iRow).Item("PrixTotal"))

                            End With


                            TblMatDebitage.Rows.Add(NewRow)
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
            ImportMatDebitage = ImportDataResult.ErrorImport
        End Try


        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportMatDebitage, iCount, iAdd))

    End Function

#End Region

#Region "UpId- Update les entete d'affaires Matériels"

    ''' <summary>
    ''' Sends the pending changes of TblMatEntete to the database through DaMatEntete and returns
    ''' False if that fails, showing the error only when ShowMessage is True. The exception is not
    ''' rethrown, so callers have to check the result.
    ''' </summary>
    Public Function UpdateMatEntête(ByVal ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean

        Ok = True
        Try
            Dim TblModMatEntete As DsDatas.sMat_EnteteDataTable
            ' GetChanges returns Nothing when nothing is pending, which is why Nothing is tested
            ' before Count.
            TblModMatEntete = DirectCast(TblMatEntete.GetChanges, DsDatas.sMat_EnteteDataTable)
            If Not TblModMatEntete Is Nothing AndAlso TblModMatEntete.Count > 0 Then
                DaMatEntete.Update(TblModMatEntete)
            End If
        Catch ex As Exception
            Ok = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Entêtes !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        UpdateMatEntête = Ok

    End Function

#End Region

#Region "UpId- Update les Références"

    ''' <summary>
    ''' Follows the same pattern as UpdateMatEntête, for TblMatReference through DaMatReference.
    ''' </summary>
    Public Function UpdateMatReference(ByVal ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean

        Ok = True
        Try
            Dim TblModMatReference As DsDatas.sMat_ReferenceDataTable
            TblModMatReference = DirectCast(TblMatReference.GetChanges, DsDatas.sMat_ReferenceDataTable)
            If Not TblModMatReference Is Nothing AndAlso TblModMatReference.Count > 0 Then
                DaMatReference.Update(TblModMatReference)
            End If
        Catch ex As Exception
            Ok = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement de la liste des Références !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        UpdateMatReference = Ok

    End Function

#End Region

#Region "UpId- Update les Tables Matériels Liste "

    ''' <summary>
    ''' Writes the rows added by ImportMatMateriel, and any other pending changes of TblMatMateriel,
    ''' through DaMatMateriel. It returns False on failure and shows a message box only when
    ''' ShowMessage is True.
    ''' </summary>
    Public Function UpdateMatMateriel(ByVal ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean

        Ok = True
        Try
            Dim TblModMatMateriel As DsDatas.sMat_MaterielDataTable
            TblModMatMateriel = DirectCast(TblMatMateriel.GetChanges, DsDatas.sMat_MaterielDataTable)
            If Not TblModMatMateriel Is Nothing AndAlso TblModMatMateriel.Count > 0 Then
                DaMatMateriel.Update(TblModMatMateriel)
            End If
        Catch ex As Exception
            Ok = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Listes Materiel !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        UpdateMatMateriel = Ok

    End Function
#End Region

#Region "UpId- Update les Tables Matériels Liste Préfabrication "

    ''' <summary>
    ''' Follows the same pattern for TblMatPrefabrication through DaMatPrefabrication, sending the
    ''' rows added by ImportMatPrefabrication.
    ''' </summary>
    Public Function UpdateMatPrefabrication(ByVal ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean

        Ok = True
        Try
            Dim TblModMatPrefabrication As DsDatas.sMat_PrefabricationDataTable
            TblModMatPrefabrication = DirectCast(TblMatPrefabrication.GetChanges, DsDatas.sMat_PrefabricationDataTable)
            If Not TblModMatPrefabrication Is Nothing AndAlso TblModMatPrefabrication.Count > 0 Then
                DaMatPrefabrication.Update(TblModMatPrefabrication)
            End If
        Catch ex As Exception
            Ok = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Listes Préfabrication !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        UpdateMatPrefabrication = Ok

    End Function
#End Region

#Region "UpId- Update les Tables Matériels Liste Débitage "

    ''' <summary>
    ''' Follows the same pattern for TblMatDebitage through DaMatDebitage, sending the rows added by
    ''' ImportMatDebitage.
    ''' </summary>
    Public Function UpdateMatDebitage(ByVal ShowMessage As Boolean) As Boolean
        Dim Ok As Boolean

        Ok = True
        Try
            Dim TblModMatDebitage As DsDatas.sMat_DebitageDataTable
            TblModMatDebitage = DirectCast(TblMatDebitage.GetChanges, DsDatas.sMat_DebitageDataTable)
            If Not TblModMatDebitage Is Nothing AndAlso TblModMatDebitage.Count > 0 Then
                DaMatDebitage.Update(TblModMatDebitage)
            End If
        Catch ex As Exception
            Ok = False
            If ShowMessage Then
                MessageBox.Show("Une erreur c'est produite lors de l'enregistrement des Listes Débitage !." + vbCrLf + vbCrLf + ex.Message, "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        UpdateMatDebitage = Ok

    End Function
#End Region

#Region "pIns - PINSEERT"

    ''' <summary>
    ''' Copies the material list into TblInsMateriel, keyed on (CFC, Matériel). The source table is
    ''' pIns_Materiel for versions 2015.00.00 and 2025.00.00 and MiraZo_Materiel for any other
    ''' version, read in CFC order. Only rows whose Create is USER are taken unless m_ImportAlls is
    ''' set.
    ''' </summary>
    Public Function ImportInsMateriel() As ImportDataResult

        Dim sCmd As String
        Dim sTable As String
        Dim iRow As Integer
        Dim sMaterielNew As String
        Dim sCFCNew As String
        Dim sCreate As String
        Dim NewRow As DsPinsert.pIns_MaterielRow

        ImportInsMateriel = ImportDataResult.Success
        sCmd = String.Empty
        sTable = String.Empty

        Select Case m_DbSourceVersion
            Case "2015.00.00", "2025.00.00"
                sCmd = "SELECT * FROM pIns_Materiel ORDER BY CFC"
                sTable = "pIns_Materiel"
            Case Else
                sCmd = "SELECT * FROM MiraZo_Materiel ORDER BY CFC"
                sTable = "MiraZo_Materiel"
        End Select


        Try

            iAdd = 0
            iCount = 0
            TblInsMateriel = DaInsMateriel.GetData()
            TblInsMateriel.AcceptChanges()

            ' sTable names the source table for InitDataReader and matches the query chosen above
            ' for the source version.
            If InitDataReader(sCmd, sTable) = ImportDataResult.Success Then
                m_sRowsCount = m_DataTableSource.Rows.Count
                sCFCNew = String.Empty
                sMaterielNew = String.Empty
                sCreate = String.Empty
                NewRow = Nothing

                RaiseEvent StartImport(m_DataTableSource.Rows.Count)

                For iRow = 0 To (m_DataTableSource.Rows.Count - 1)
                    Try
                        If m_StopImport Then Exit For
                        sCFCNew = m_DataTableSource.Rows(iRow).Item("CFC").ToString
                        sMaterielNew = m_DataTableSource.Rows(iRow).Item("Matériel").ToString

                        ' Under Option Compare Text this test ignores case, so "user" also passes.
                        ' Rows filtered out here still count in iCount but not in iAdd.
                        If m_DataTableSource.Rows(iRow).Item("Create").ToString = "USER" Or m_ImportAlls Then

                            ' The key order must match TblInsMateriel's primary key: CFC, then
                            ' Materiel.
                            If TblInsMateriel.Rows.Contains(New Object() {sCFCNew, sMaterielNew}) = False Then

                                NewRow = DirectCast(TblInsMateriel.NewRow(), DsPinsert.pIns_MaterielRow)

                                With NewRow
                                    .CFC = sCFCNew
                                    .Materiel = sMaterielNew

                                    .Create = m_DataTableSource.Rows(iRow).Item("Create").ToString

                                    ' Older sources supply only CFC, Matériel and Create; the
                                    ' remaining fields are read only from 2015.00.00 and
                                    ' 2025.00.00 sources.
                                    Select Case m_DbSourceVersion
                                        Case "2015.00.00", "2025.00.00"
                                            .FolderPath = m_DataTableSource.Rows(iRow).Item("FolderPath").ToString
                                            .InsToLayer = CBool(m_DataTableSource.Rows(iRow).Item("InsToLayer"))
                                            .InsItemUse = CInt(m_DataTableSource.Rows(iRow).Item("InsItemUse"))
                                            .InsItemName = m_DataTableSource.Rows(iRow).Item("InsItemName").ToString
                                            .IsSoudure = CBool(m_DataTableSource.Rows(iRow).Item("IsSoudure"))
                                            .URL = m_DataTableSource.Rows(iRow).Item("URL").ToString
                                            .URLlabel = m_DataTableSource.Rows(iRow).Item("URLlabel").ToString
                                            .NotList = CBool(m_DataTableSource.Rows(iRow).Item("NotList"))
                                    End Select

                                    ' FormatBiblioFolderPath runs for every source version, on
                                    ' whatever FolderPath holds after the block above.
                                    .FolderPath = CsFileFolder.FormatBiblioFolderPath(.FolderPath)

                                End With

                                TblInsMateriel.Rows.Add(NewRow)
                                iAdd += 1

                            End If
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
            ImportInsMateriel = ImportDataResult.ErrorImport

        End Try


        'Appeler à la fin d'un import de données
        RaiseEvent EndImport(Me, New ImportDataEndEventArgs(ImportInsMateriel, iCount, iAdd))


    End Function

#End Region


End Class
