' Keeps the form's material-exit dataset in step with a selection: the reference rows of the
' current exit (m_CurNoSortie) are replaced or extended, and the material list and the cut list
' are then built from those rows or from the rows selected in GridAcReference. Material rows are
' merged per Tarif and NoArticle by adding quantities, while cut rows are created one per
' reference that has both a section number and a length, then grouped by article and length into a
' separate table. Each builder can first delete the exit's existing target rows. It then creates
' rows through an AddNewRow helper that fills a detached row with the next Index, and the caller
' adds that row before the next helper call so indexes keep rising. Failures are shown in a
' message box and reported as a False return or Nothing.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Globalization.CultureInfo
Imports MelviBex.CsStringConverter
Imports TelreNex.DsDatas
Imports TelreNex
Imports ObnoTia
Imports MelviBex
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms

#End Region

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Déclarations des Variables"

#End Region

#Region "Groupe de procedure de Mise à jour de l'objet à partir de la sélection"

    ''' <summary>
    ''' Applies m_SelectedReferences to sMat_Reference for the current exit, in the way chosen by
    ''' m_TypeSelect; sNoSelect and sViewEntity change no rows but still end edits and set
    ''' DataChanged.
    ''' </summary>
    Private Sub SetSelected()
        Try

            ' An empty selection leaves everything untouched, including DataChanged and the
            ' pending edits on both binding sources.
            If m_SelectedReferences.Length <= 0 Then Exit Sub
            Select Case m_TypeSelect
                Case SelMatType.sNoSelect
                Case SelMatType.sSelect
                    'Suppression dans la DataTable detail For Materiel
                    Dim DrsDet() As DsDatas.sMat_ReferenceRow
                    ' Select with only a filter returns current rows, so rows already deleted
                    ' earlier are not returned again here.
                    DrsDet = CType(Ds_Datas.sMat_Reference.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_ReferenceRow())
                    For Each DrEW As DataRow In DrsDet
                        DrEW.Delete()
                    Next

                    'Ajout des rows ds la DtTables sMat_Reference
                    For Each RowSel As DsDatas.sMat_ReferenceRow In m_SelectedReferences
                        ' Null slots in the selection array are skipped, so an array with gaps
                        ' copies only its filled entries.
                        If RowSel Is Nothing Then Continue For
                        Dim DrSel As DsDatas.sMat_ReferenceRow = CType(Ds_Datas.sMat_Reference.NewRow, DsDatas.sMat_ReferenceRow)
                        ' ItemArray copies every column by position, Index and NoSortie included,
                        ' so in this replace mode the copies keep the numbering they had in the
                        ' source rows.
                        DrSel.ItemArray = RowSel.ItemArray
                        Ds_Datas.sMat_Reference.Rows.Add(DrSel)
                    Next
                ' Append mode keeps the exit's existing references and adds the selection after
                ' them.
                Case SelMatType.sAddSelect
                    For Each RowSel As DsDatas.sMat_ReferenceRow In m_SelectedReferences
                        If RowSel Is Nothing Then Continue For
                        Dim DrSel As DsDatas.sMat_ReferenceRow = CType(Ds_Datas.sMat_Reference.NewRow, DsDatas.sMat_ReferenceRow)
                        DrSel.ItemArray = RowSel.ItemArray
                        ' Each copy is added to the table before the next GetNewRefIndex call, so
                        ' indexes climb: with an existing maximum of 3, three selected rows get 4,
                        ' 5 and 6.
                        DrSel.Index = GetNewRefIndex(m_CurNoSortie)
                        Ds_Datas.sMat_Reference.Rows.Add(DrSel)
                    Next
                Case SelMatType.sViewEntity

            End Select
            ' Ending both edits commits any value still being edited in the bound controls before
            ' DataChanged marks the form as modified.
            BdsEntete.EndEdit()
            BdsAcReference.EndEdit()
            DataChanged = True
            Application.DoEvents()
        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour des Références" + vbCrLf + vbCrLf + Ex.Message, "SetSelected", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Walks every reference row and fills empty numeric columns with defaults, returning False
    ''' only when the table itself cannot be read or looped.
    ''' </summary>
    Private Function CtrlReference() As Boolean
        Dim CR As Boolean
        Try
            Dim DtTableEW As DsDatas.sMat_ReferenceDataTable
            DtTableEW = CType(Ds_Datas.Tables("sMat_Reference"), DsDatas.sMat_ReferenceDataTable)

            For Each DrEW As DataRow In DtTableEW
                ' Field access on a deleted row throws, so deleted rows are passed over.
                If DrEW.RowState <> DataRowState.Deleted Then
                    With DrEW
                        ' A failure on one row is swallowed here, so the remaining rows are still
                        ' processed and the function still returns True.
                        Try
                            .Item("NoTarifCAN") = ConvertDBNull(Of Short)(.Item("NoTarifCAN"), 0)
                            .Item("NoCAN") = ConvertDBNull(Of Single)(.Item("NoCAN"), 0)
                            ' Quantity falls back to 1 rather than 0, while every other column
                            ' passed through ConvertDBNull here falls back to 0.
                            .Item("Qte") = ConvertDBNull(Of Double)(.Item("Qte"), 1)
                            .Item("EDV") = ConvertDBNull(Of Integer)(.Item("EDV"), 0)
                            .Item("NoTroncon") = ConvertDBNull(Of Integer)(.Item("NoTroncon"), 0)
                            .Item("Longueur") = ConvertDBNull(Of Double)(.Item("Longueur"), 0)
                            .Item("PrixNet") = ConvertDBNull(Of Single)(.Item("PrixNet"), 0)
                            .Item("PrixBrut") = ConvertDBNull(Of Single)(.Item("PrixBrut"), 0)
                            .Item("PrixPrefab") = ConvertDBNull(Of Single)(.Item("PrixPrefab"), 0)
                            .Item("PrixTotal") = ConvertDBNull(Of Single)(.Item("PrixTotal"), 0)
                        Catch ex As Exception

                        End Try
                    End With
                End If
            Next
            CR = True
        Catch Ex As Exception
            CR = False
        End Try
        Return CR
    End Function

    ''' <summary>
    ''' Builds a detached reference row from any row with the same column names; the caller must add
    ''' it to the table, and any failing read, such as a Qte or EDV that CDbl or CInt cannot
    ''' convert, yields Nothing instead.
    ''' </summary>
    Private Function AddNewRowRef(iRow As DataRow) As DsDatas.sMat_ReferenceRow
        Try
            Dim NewDetailRow As DsDatas.sMat_ReferenceRow = CType(Ds_Datas.Tables("sMat_Reference").NewRow, DsDatas.sMat_ReferenceRow)
            With NewDetailRow
                .NoSortie = iRow("NoSortie").ToString
                ' The index is computed while this row is still detached, so two calls made before
                ' either result is added receive the same Index.
                .Index = GetNewRefIndex(.NoSortie)
                .ObjectType = iRow("ObjectType").ToString
                .Tarif = iRow("Tarif").ToString
                .NoTarifCAN = ConvertToShort(iRow("NoTarifCAN").ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow("NoCAN").ToString, 0, 0)
                .NoArticle = iRow("NoArticle").ToString
                .Désignation = iRow("Désignation").ToString
                .Qte = CDbl(iRow("Qte"))
                .Unité = iRow("Unité").ToString
                .EDV = CInt(iRow("EDV"))
                .Dimension = iRow("Dimension").ToString
                .NoTroncon = ConvertToInteger(iRow("NoTroncon").ToString, 0, 0)
                .Longueur = ConvertToDouble(iRow("Longueur").ToString, 0, 0)
                .PrixNet = ConvertToSingle(iRow("PrixNet").ToString, 0, 0)
                .PrixBrut = ConvertToSingle(iRow("PrixBrut").ToString, 0, 0)
                .PrixPrefab = ConvertToSingle(iRow("PrixPrefab").ToString, 0, 0)
                .PrixTotal = ConvertToSingle(iRow("PrixTotal").ToString, 0, 0)
            End With
            Return NewDetailRow
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function

    ' retourne un nouvel index pour les lignes de références d'une sortie matériel
    Private Function GetNewRefIndex(NoSortie As String) As Integer
        Dim CR As Integer = 0
        ' Compute returns DBNull when no row of this exit exists, giving 0 for the first row; with
        ' existing indexes 0, 1 and 4 the result is 5.
        Dim MAXObject As Object = Ds_Datas.sMat_Reference.Compute("Max([Index])", "NoSortie ='" + NoSortie + "'")
        If MAXObject IsNot Nothing Then
            If MAXObject IsNot DBNull.Value Then CR = CType(MAXObject, Integer) + 1
        End If
        Return CR
    End Function

    ''' <summary>
    ''' Builds material rows from the rows currently selected in GridAcReference; with AddRows False
    ''' the exit's material rows are cleared first, otherwise the selection is merged into them.
    ''' </summary>
    Private Function SetSelMateriel(AddRows As Boolean) As Boolean
        Dim CR As Boolean
        Try
            Dim DrsDet() As DsDatas.sMat_ReferenceRow
            DrsDet = CType(Ds_Datas.sMat_Reference.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_ReferenceRow())

            Dim DrsMatSor() As DsDatas.sMat_MaterielRow
            DrsMatSor = CType(Ds_Datas.sMat_Materiel.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_MaterielRow())

            ' The clearing happens before the grid check, so with an empty grid and AddRows False
            ' the exit ends with no material rows.
            If Not AddRows Then
                For Each DrEW As DataRow In DrsMatSor
                    DrEW.Delete()
                Next
            End If

            If GridAcReference.Rows.Count > 0 Then

                ' Only selected grid rows count, not all rows in the grid.
                CollRowSel = GridAcReference.Selected.Rows

                For Each RowSel As UltraGridRow In CollRowSel
                    Dim cr0 As String
                    ' The match covers rows added earlier in this same loop, so two selected lines
                    ' with the same Tarif and NoArticle end up as one material row.
                    cr0 = "NoSortie='" + m_CurNoSortie + "' And Tarif='" + RowSel.Cells("Tarif").Value.ToString + "' And NoArticle='" + RowSel.Cells("NoArticle").Value.ToString + "'"
                    Dim drsM() As DsDatas.sMat_MaterielRow = CType(Ds_Datas.sMat_Materiel.Select(cr0), DsDatas.sMat_MaterielRow())
                    If drsM.Length = 0 Then
                        Dim DrSel As DsDatas.sMat_MaterielRow = CType(AddNewRowMatSel(RowSel), DsDatas.sMat_MaterielRow)
                        If DrSel IsNot Nothing Then Ds_Datas.sMat_Materiel.AddsMat_MaterielRow(DrSel)
                    Else
                        ' Both quantities grow by the selected quantity: an existing row at Qte 2
                        ' and MQte 2 plus a selected line of 3 becomes 5 and 5.
                        drsM(0).Qte += CType(RowSel.Cells("Qte").Value, Double)
                        drsM(0).MQte += CType(RowSel.Cells("Qte").Value, Double)
                    End If

                Next
            End If
            ' Refreshing the header currency manager lets the bound controls show the changed
            ' rows.
            BdsEntete.CurrencyManager.Refresh()
            CR = True
        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour de la Table Materiel" + vbCrLf + vbCrLf + Ex.Message, "SetsMat_Materiel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CR
    End Function
    ''' <summary>
    ''' Same merge as SetSelMateriel, but it takes every current reference row of the exit instead
    ''' of the grid selection.
    ''' </summary>
    Private Function SetsMat_Materiel(AddRows As Boolean) As Boolean
        Dim CR As Boolean
        Try
            Dim DrsRef() As DsDatas.sMat_ReferenceRow
            DrsRef = CType(Ds_Datas.sMat_Reference.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_ReferenceRow())

            Dim DrsMatSor() As DsDatas.sMat_MaterielRow
            DrsMatSor = CType(Ds_Datas.sMat_Materiel.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_MaterielRow())

            If Not AddRows Then
                For Each DrEW As DataRow In DrsMatSor
                    DrEW.Delete()
                Next
            End If


            ' Without reference rows nothing is built, so AddRows False leaves the exit with an
            ' empty material list.
            If DrsRef.Length > 0 Then

                For Each DrSel As DsDatas.sMat_ReferenceRow In DrsRef
                    If DrSel.RowState <> DataRowState.Deleted Then
                        Dim cr0 As String = "NoSortie='" + DrSel.NoSortie.ToString + "' And Tarif='" + DrSel.Tarif.ToString + "' And NoArticle='" + DrSel.NoArticle.ToString + "'"
                        Dim drsM() As DsDatas.sMat_MaterielRow = CType(Ds_Datas.sMat_Materiel.Select(cr0), DsDatas.sMat_MaterielRow())
                        If drsM.Length = 0 Then
                            Dim NewDetailRow As DsDatas.sMat_MaterielRow = AddNewRowMat(DrSel)
                            If NewDetailRow IsNot Nothing Then Ds_Datas.sMat_Materiel.AddsMat_MaterielRow(NewDetailRow)
                        Else
                            ' Merging adds the reference quantity to Qte and MQte alike, so two
                            ' references of the same article with quantities 1.5 and 2 give one
                            ' row at 3.5.
                            drsM(0).Qte += DrSel.Qte
                            drsM(0).MQte += DrSel.Qte
                        End If

                    End If
                Next

            End If

            CR = True
        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour de la Table Materiel" + vbCrLf + vbCrLf + Ex.Message, "SetsMat_Materiel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CR
    End Function

    ''' <summary>
    ''' Creates a detached material row from a reference row; any failing read, for example an EDV
    ''' that CInt cannot convert, returns Nothing and the caller then adds nothing.
    ''' </summary>
    Private Function AddNewRowMat(iRow As DataRow) As DsDatas.sMat_MaterielRow
        Try
            Dim NewDetailRow As DsDatas.sMat_MaterielRow = CType(Ds_Datas.Tables("sMat_Materiel").NewRow, DsDatas.sMat_MaterielRow)
            With NewDetailRow
                .NoSortie = iRow("NoSortie").ToString
                .Tarif = iRow("Tarif").ToString
                .Index = GetNewMatIndex(.NoSortie)
                .ObjectType = iRow("ObjectType").ToString
                .NoTarifCAN = ConvertToShort(iRow("NoTarifCAN").ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow("NoCAN").ToString, 0, 0)
                .NoArticle = iRow("NoArticle").ToString
                .Désignation = iRow("Désignation").ToString
                ' Qte and MQte start equal, both from the source quantity with 1 passed as the
                ' fallback arguments.
                .Qte = ConvertToDouble(iRow("Qte").ToString, 1, 1)
                .MQte = ConvertToDouble(iRow("Qte").ToString, 1, 1)
                .Unité = iRow("Unité").ToString
                .EDV = CInt(iRow("EDV"))
                .Dimension = iRow("Dimension").ToString
                .PrixNet = ConvertToSingle(iRow("PrixNet").ToString, 0, 0)
                .PrixBrut = ConvertToSingle(iRow("PrixBrut").ToString, 0, 0)
                .PrixPrefab = ConvertToSingle(iRow("PrixPrefab").ToString, 0, 0)
                .PrixTotal = ConvertToSingle(iRow("PrixTotal").ToString, 0, 0)
            End With
            Return NewDetailRow
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Grid-row counterpart of AddNewRowMat, reading cell values instead of columns; it returns a
    ''' DataRow that the caller casts back to sMat_MaterielRow.
    ''' </summary>
    Private Function AddNewRowMatSel(ByVal iRow As UltraGridRow) As DataRow
        Try
            Dim NewDetailRow As DsDatas.sMat_MaterielRow = CType(Ds_Datas.Tables("sMat_Materiel").NewRow, DsDatas.sMat_MaterielRow)
            With NewDetailRow
                .NoSortie = iRow.Cells("NoSortie").Value.ToString
                .Tarif = iRow.Cells("Tarif").Value.ToString
                .Index = GetNewMatIndex(.NoSortie)
                .ObjectType = iRow.Cells("ObjectType").Value.ToString
                .NoTarifCAN = ConvertToShort(iRow.Cells("NoTarifCAN").Value.ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow.Cells("NoCAN").Value.ToString, 0, 0)
                .NoArticle = iRow.Cells("NoArticle").Value.ToString
                .Désignation = iRow.Cells("Désignation").Value.ToString
                .Qte = ConvertToDouble(iRow.Cells("Qte").Value.ToString, 1, 1)
                .MQte = ConvertToDouble(iRow.Cells("Qte").Value.ToString, 1, 1)
                .Unité = iRow.Cells("Unité").Value.ToString
                .EDV = CInt(iRow.Cells("EDV").Value)
                .Dimension = iRow.Cells("Dimension").Value.ToString
                .PrixNet = ConvertToSingle(iRow.Cells("PrixNet").Value.ToString, 0, 0)
                .PrixBrut = ConvertToSingle(iRow.Cells("PrixBrut").Value.ToString, 0, 0)
                .PrixPrefab = ConvertToSingle(iRow.Cells("PrixPrefab").Value.ToString, 0, 0)
                .PrixTotal = ConvertToSingle(iRow.Cells("PrixTotal").Value.ToString, 0, 0)
            End With
            Return NewDetailRow
        Catch Ex As Exception

        End Try
        ' Reached only when a cell read or conversion above threw, since success returns from
        ' inside the Try.
        Return Nothing
    End Function

    Private Function GetNewMatIndex(NoSortie As String) As Integer
        Dim CR As Integer = 0
        ' Same maximum-plus-one rule as GetNewRefIndex, applied to the material table of the given
        ' exit.
        Dim MAXObject As Object = Ds_Datas.sMat_Materiel.Compute("Max([Index])", "NoSortie ='" + NoSortie + "'")
        If MAXObject IsNot Nothing Then
            If MAXObject IsNot DBNull.Value Then CR = CType(MAXObject, Integer) + 1
        End If
        Return CR
    End Function

    ''' <summary>
    ''' Adds one cut row per selected grid line that has a section number and a length, after
    ''' clearing the exit's cut rows when AddRows is False.
    ''' </summary>
    Private Function SetSelDebitage(AddRows As Boolean) As Boolean
        Dim CR As Boolean
        Try
            Dim DrsRef() As DsDatas.sMat_ReferenceRow
            DrsRef = CType(Ds_Datas.sMat_Reference.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_ReferenceRow())

            Dim DrsMatDep() As DsDatas.sMat_DebitageRow
            DrsMatDep = CType(Ds_Datas.sMat_Debitage.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_DebitageRow())

            If Not AddRows Then
                For Each DrEW As DataRow In DrsMatDep
                    DrEW.Delete()
                Next
            End If

            ' A selected line whose NoTroncon, Longueur or Qte cell cannot be cast throws out of
            ' the whole loop, and the rows added so far stay in the table.
            If GridAcReference.Rows.Count > 0 Then
                Dim iNoTroncon As Integer = 0
                Dim iLongueur, iQte As Double
                iLongueur = 0 : iQte = 0
                CollRowSel = GridAcReference.Selected.Rows
                For Each RowSel As UltraGridRow In CollRowSel
                    iNoTroncon = CType(RowSel.Cells("NoTroncon").Value, Integer)
                    iLongueur = CType(RowSel.Cells("Longueur").Value, Double)
                    iQte = CType(RowSel.Cells("Qte").Value, Double)
                    Dim DrSel As DsDatas.sMat_ReferenceRow = CType(RowSel.ListObject, DsDatas.sMat_ReferenceRow)
                    ' Both values must be strictly positive; a line with a length but section 0
                    ' produces no cut row.
                    If iNoTroncon > 0 And iLongueur > 0 Then
                        ' The cut row gets its own quantity and unit in AddNewRowDebitage, so the
                        ' reference row is left as it is.
                        Dim NewDetailRow As DsDatas.sMat_DebitageRow = AddNewRowDebitage(DrSel)
                        If NewDetailRow IsNot Nothing Then Ds_Datas.sMat_Debitage.AddsMat_DebitageRow(NewDetailRow)
                    End If
                Next
            End If
            BdsEntete.CurrencyManager.Refresh()
            CR = True
        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour de la Table Préfabrication" + vbCrLf + vbCrLf + Ex.Message, "SetsMat_Debitage", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CR
    End Function

    ''' <summary>
    ''' Rebuilds the cut list from the exit's references that carry a section and a length,
    ''' independent of the grid selection.
    ''' </summary>
    Private Function SetsMat_Debitage(AddRows As Boolean) As Boolean
        Dim CR As Boolean
        Try
            Dim DrsRef() As DsDatas.sMat_ReferenceRow
            ' The section and length conditions sit in the filter itself, so this loop needs no
            ' further test on them.
            DrsRef = CType(Ds_Datas.sMat_Reference.Select("NoSortie='" + m_CurNoSortie + "' And NoTroncon > 0 And Longueur > 0"), DsDatas.sMat_ReferenceRow())

            Dim DrsMatDep() As DsDatas.sMat_DebitageRow
            DrsMatDep = CType(Ds_Datas.sMat_Debitage.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_DebitageRow())

            ' With AddRows True the existing cut rows are kept and new ones are appended next to
            ' them, with no merging of equal rows.
            If Not AddRows Then
                For Each DrEW As DataRow In DrsMatDep
                    DrEW.Delete()
                Next
            End If

            If DrsRef.Length > 0 Then

                For Each DrSel As DsDatas.sMat_ReferenceRow In DrsRef
                    If DrSel.RowState <> DataRowState.Deleted Then
                        Dim NewDetailRow As DsDatas.sMat_DebitageRow = AddNewRowDebitage(DrSel)
                        If NewDetailRow IsNot Nothing Then Ds_Datas.sMat_Debitage.AddsMat_DebitageRow(NewDetailRow)
                    End If
                Next

            End If

            CR = True
        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour de la Table de Debitage" + vbCrLf + vbCrLf + Ex.Message, "SetsMat_Debitage", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return CR
    End Function

    ''' <summary>
    ''' Fills sMat_DebitageRegroupe with the current exit's cut rows merged per Tarif, NoArticle and
    ''' Longueur.
    ''' </summary>
    Private Sub SetsMat_DebitageRegroup()
        ' The whole grouping table is emptied, not only the current exit's rows, so it holds only
        ' the exit processed by this call.
        Ds_Datas.sMat_DebitageRegroupe.Clear()
        Dim Drs() As DsDatas.sMat_DebitageRow
        Drs = CType(Ds_Datas.sMat_Debitage.Select("NoSortie='" + m_CurNoSortie + "'"), DsDatas.sMat_DebitageRow())
        Try
            For Each DrDir As DsDatas.sMat_DebitageRow In Drs
                ' Longueur goes into the filter as a quoted string, which the filter expression
                ' converts when comparing it with the length column.
                Dim cr0 As String = "NoSortie='" + DrDir.NoSortie.ToString + "' And Tarif='" + DrDir.Tarif.ToString + _
                    "' And NoArticle='" + DrDir.NoArticle.ToString + "' And Longueur='" + DrDir.Longueur.ToString + "'"
                Dim drsRG() As DsDatas.sMat_DebitageRegroupeRow = CType(Ds_Datas.sMat_DebitageRegroupe.Select(cr0), DsDatas.sMat_DebitageRegroupeRow())
                If drsRG.Length = 0 Then
                    Dim DrRG As DsDatas.sMat_DebitageRegroupeRow = CType(Ds_Datas.sMat_DebitageRegroupe.NewRow, DsDatas.sMat_DebitageRegroupeRow)
                    ' The copy goes by column position, so the two tables must keep their columns
                    ' in the same order; NoTroncon is then zeroed because a grouped row can stand
                    ' for several sections.
                    DrRG.ItemArray = DrDir.ItemArray
                    DrRG.NoTroncon = 0
                    Ds_Datas.sMat_DebitageRegroupe.Rows.Add(DrRG)
                Else
                    ' Three cuts of the same article and length, each with Qte 1 and MQte 1, give
                    ' one row with Qte 3 and MQte 3.
                    drsRG(0).Qte += DrDir.Qte
                    drsRG(0).MQte += DrDir.Qte
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Erreur lors du Regroupement de la liste de Débitage" + vbCrLf + vbCrLf + ex.Message, "RegroupSMatDebitage", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Creates a detached cut row from a reference row, keeping its section and length; the source
    ''' quantity is not read, so a reference with Qte 4 still yields a single row of one piece.
    ''' </summary>
    Private Function AddNewRowDebitage(iRow As DataRow) As DsDatas.sMat_DebitageRow
        Try
            Dim NewDetailRow As DsDatas.sMat_DebitageRow = CType(Ds_Datas.Tables("sMat_Debitage").NewRow, DsDatas.sMat_DebitageRow)
            With NewDetailRow
                .NoSortie = iRow("NoSortie").ToString
                ' The index comes from the cut table's own counter, not from the reference Index,
                ' so cut rows are numbered apart from their references.
                .Index = GetNewDebitageIndex(.NoSortie)
                .ObjectType = iRow("ObjectType").ToString
                .Tarif = iRow("Tarif").ToString
                .NoTarifCAN = ConvertToShort(iRow("NoTarifCAN").ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow("NoCAN").ToString, 0, 0)
                .NoArticle = iRow("NoArticle").ToString
                .Désignation = iRow("Désignation").ToString
                .Qte = 1
                .MQte = 1
                .Unité = "pce"
                .EDV = CInt(iRow("EDV"))
                .Dimension = iRow("Dimension").ToString
                .NoTroncon = ConvertToInteger(iRow("NoTroncon").ToString, 0, 0)
                .Longueur = ConvertToDouble(iRow("Longueur").ToString, 0, 0)
                .PrixNet = ConvertToSingle(iRow("PrixNet").ToString, 0, 0)
                .PrixBrut = ConvertToSingle(iRow("PrixBrut").ToString, 0, 0)
                .PrixPrefab = ConvertToSingle(iRow("PrixPrefab").ToString, 0, 0)
                .PrixTotal = ConvertToSingle(iRow("PrixTotal").ToString, 0, 0)
            End With
            Return NewDetailRow
        Catch Ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

End Class
