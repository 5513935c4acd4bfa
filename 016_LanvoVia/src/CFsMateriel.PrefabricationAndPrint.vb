' Builds and keeps the debitage and prefabrication rows of the dataset Ds_Datas for the current
' output number m_CurNoSortie, and prints the material, prefabrication and debitage lists.
' Prefabrication rows come from one of two sources. SetsMat_Prefabrication reads the loaded
' reference table through AddNewRowPrf, and SetSelPrefabrication reads the user's selection in
' GridAcReference through AddNewRowPrfSel. Both helpers build detached rows whose Index comes from
' the current maximum in the table, so each row must be added before the next one is built. Lines
' without a section number (NoTroncon = 0) merge by Tarif and NoArticle into one row that sums the
' quantities, while sectioned lines each get their own row. Printing copies the unfiltered rows of
' a grid into a new typed table and passes it, with a header view for the current output, to
' RpwMateriel.
Option Compare Text

Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Imports MelviBex.CsStringConverter


Imports ObnoTia

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form


#Region "PREFABRICATION"
    '------------------------------------------------------
    '-- TABLE REQUETES DEBITAGE
    '------------------------------------------------------

    '------------------------------------------------------
    '-- AJOUTE NOUVELLE LIGNE TABLE DEBITAGE
    '-- A PARTIR DE LIGNES REQUETES SÉLECTIONNÉES
    '------------------------------------------------------
    Private Function AddNewRowDebitageSel(ByVal iRow As UltraGridRow) As DataRow
        ' Starts at Nothing, and the empty Catch leaves it there, so any failed cell read or
        ' conversion gives the caller Nothing instead of an exception; callers must test the
        ' result.
        AddNewRowDebitageSel = Nothing

        Try
            ' NewRow only shapes the row from the table schema and does not attach it; the caller
            ' must add it, or the next index computed from the table will repeat this one.
            Dim sMat_DebitageRow As TelreNex.DsDatas.sMat_DebitageRow = Ds_Datas.Tables("sMat_Debitage").NewRow

            With sMat_DebitageRow
                .NoSortie = iRow.Cells("NoSortie").Value.ToString
                ' NoSortie is set first because the index is the current maximum Index of that
                ' output number plus one.
                .Index = GetNewDebitageIndex(.NoSortie)
                .ObjectType = iRow.Cells("ObjectType").Value.ToString
                .Tarif = iRow.Cells("Tarif").Value.ToString

                ' The cell values go through ToString before conversion, so a DBNull cell reaches
                ' the converter as an empty string rather than failing here.
                .NoTarifCAN = ConvertToShort(iRow.Cells("NoTarifCAN").Value.ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow.Cells("NoCAN").Value.ToString, 0, 0)
                .NoArticle = iRow.Cells("NoArticle").Value.ToString
                .Désignation = iRow.Cells("Désignation").Value.ToString
                ' Qte and EDV are assigned without conversion, so a DBNull in either raises an
                ' error and the function returns Nothing.
                .Qte = iRow.Cells("Qte").Value
                .MQte = iRow.Cells("Qte").Value    '-- QTE INITIALE (AVANT MODIF UTILISATEUR)
                .Unité = iRow.Cells("Unité").Value.ToString
                .EDV = iRow.Cells("EDV").Value
                .Dimension = iRow.Cells("Dimension").Value.ToString
                If Not iRow.Cells("NoTroncon").Value Is DBNull.Value Then
                    .NoTroncon = iRow.Cells("NoTroncon").Value
                End If              '-- SI Null => Mise à 0 par BD
                If Not iRow.Cells("Longueur").Value Is DBNull.Value Then
                    .Longueur = iRow.Cells("Longueur").Value
                End If                '-- SI Null => Mise à 0 par BD
            End With

            AddNewRowDebitageSel = sMat_DebitageRow

        Catch Ex As Exception
        End Try
    End Function

    '------------------------------------------------------
    '-- DONNE NOUVEAU INDEX DEBITAGE POUR LA NOUVELLE REFERENCE
    '------------------------------------------------------
    Private Function GetNewDebitageIndex(ByVal NoSortie As String) As Integer
        ' Object, because Compute returns DBNull when no row matches the filter.
        Dim maxindex As Object

        GetNewDebitageIndex = 0
        ' Example: existing rows of this output with Index 0, 1 and 4 give Max 4, so the new index
        ' is 5; an output with no rows yet gets 0.
        maxindex = Ds_Datas.sMat_Debitage.Compute("Max([Index])", "NoSortie ='" & NoSortie & "'")

        ' Both Nothing and DBNull are tested before CInt, which would fail on DBNull.
        If Not maxindex Is Nothing Then
            If Not maxindex Is DBNull.Value Then
                GetNewDebitageIndex = CInt(maxindex) + 1
            End If
        End If
    End Function

    '------------------------------------------------------
    '-- APPELLE SUB GRILLE SELON TYPE AFFICHAGE DEBITAGE
    '------------------------------------------------------
    Private Sub OptRegroupDebitage_CheckedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDebitageRegroup.CheckedValueChanged
        ' The regrouped data is rebuilt before the grids swap, so the regrouped grid shows current
        ' values as soon as it appears; PrMs_Debitage uses the same option to pick which grid to
        ' print.
        SetsMat_DebitageRegroup()

        ' Exactly one of the two debitage grids is visible at a time.
        GridDebitage.Visible = Not OptDebitageRegroup.Checked
        GridDebitageRegroup.Visible = OptDebitageRegroup.Checked
    End Sub
#End Region

#Region "PREFABRICATION"
    '------------------------------------------------------
    '-- MISE A JOUR TABLE PREFABRICATION A PARTIR DES SELECTIONS
    '-- UTILISATEUR IMPOSSIBLE SI PREFAB EXISTE
    '-- (Uniquement données parent sans troçon)
    '------------------------------------------------------
    Private Function SetSelPrefabrication(ByVal AddRows As Boolean) As Boolean
        ' With AddRows False the prefabrication rows of the current output are replaced by the
        ' selection; with True the selection is merged into them. Returns True on success and the
        ' default False after the error message.
        Dim sel As String
        Dim sMat_PrefabricationRows() As TelreNex.DsDatas.sMat_PrefabricationRow
        Dim sMat_ReferenceRows() As TelreNex.DsDatas.sMat_ReferenceRow


        Try
            sMat_ReferenceRows = Ds_Datas.sMat_Reference.Select("NoSortie='" & m_CurNoSortie & "'")
            ' DataRow.Delete removes rows still in the Added state outright and marks the others
            ' Deleted, so they are written as deletions on the next update.
            sMat_PrefabricationRows = Ds_Datas.sMat_Prefabrication.Select("NoSortie='" & m_CurNoSortie & "'")

            '-- EFFACE DONNES EXISTANTES TABLE PREFAB
            If AddRows = False Then
                For Each rowP As DataRow In sMat_PrefabricationRows
                    rowP.Delete()
                Next
            End If

            ' Only the selected rows are processed, not the whole grid.
            If Me.GridAcReference.Rows.Count > 0 Then
                Dim sMat_PrefabricationRow As TelreNex.DsDatas.sMat_PrefabricationRow
                Dim row As UltraGridRow
                Dim NoTroncon As Integer = 0
                Dim dLongueur As Double = 0
                Dim dQte As Double = 0

                ' The selection is kept in the form field CollRowSel as well as being iterated
                ' here.
                CollRowSel = Me.GridAcReference.Selected.Rows

                For Each row In CollRowSel
                    ' These cells are assigned straight to Integer and Double, so a DBNull raises
                    ' an error; the Catch then shows the message, and the rows already deleted or
                    ' added in this call stay as they are.
                    NoTroncon = row.Cells("NoTroncon").Value
                    dLongueur = row.Cells("Longueur").Value
                    dQte = row.Cells("Qte").Value

                    ' Example: two selected rows with the same Tarif and NoArticle, NoTroncon 0
                    ' and Qte 3 then 2 give one row with Qte 5 and MQte 5. The first creates the
                    ' row and the second adds 2 to it.
                    If NoTroncon = 0 Then       '-- IDEM CHARGEMENT DATA
                        '------------------------------------------------------------------------
                        '-- 0.1 - SELECTIONNE ARTICLE
                        sel = "NoSortie='" & m_CurNoSortie & "' And Tarif='" & row.Cells("Tarif").Value.ToString & _
                              "' And NoArticle='" & row.Cells("NoArticle").Value.ToString & "'"
                        ' Select skips deleted rows, so after a reset it finds only rows added in
                        ' this run; the filter does not include NoTroncon, so an existing row of
                        ' the same tariff and article receives the quantity whatever its section
                        ' number.
                        sMat_PrefabricationRows = Ds_Datas.sMat_Prefabrication.Select(sel)

                        If sMat_PrefabricationRows.Length = 0 Then
                            '-- 0.2 - CREE ET AJOUTE LIGNE SI AUCUNE
                            sMat_PrefabricationRow = Me.AddNewRowPrfSel(row)
                            If Not sMat_PrefabricationRow Is Nothing Then
                                Ds_Datas.sMat_Prefabrication.AddsMat_PrefabricationRow(sMat_PrefabricationRow)
                            End If
                        Else
                            '-- 0.3 - SINON ADD Qte
                            sMat_PrefabricationRows(0).Qte += dQte
                            sMat_PrefabricationRows(0).MQte += dQte
                        End If
                    Else
                        '-- 1.1 - CREE ET AJOUTE LIGNE REQUETE
                        If NoTroncon > 0 Or dLongueur > 0 Then
                            '----------------------------------------------------------------------
                            '-- SI TROÇONNABLE TRAIT  : FORCE Qte=1 - Unité='pce' (update grille)
                            row.Cells("Qte").Value = 1
                            row.Cells("Unité").Value = "pce"
                        End If

                        ' AddNewRowPrfSel passes its errors on, so a failure here goes to the
                        ' Catch below with its message.
                        sMat_PrefabricationRow = Me.AddNewRowPrfSel(row)

                        If Not sMat_PrefabricationRow Is Nothing Then
                            If NoTroncon > 0 Or dLongueur > 0 Then
                                '------------------------------------------------------------------------
                                '-- SI TROÇONNABLE TRAIT  : FORCE Qte=1 - Unité='pce'
                                sMat_PrefabricationRow.Qte = 1
                                sMat_PrefabricationRow.Unité = "pce"
                            End If

                            Ds_Datas.sMat_Prefabrication.AddsMat_PrefabricationRow(sMat_PrefabricationRow)

                        End If
                    End If
                Next
            End If

            '-- UPDATE BINDING TABLE ENTETE ET RAPPEL NOMBRE DE LIGNES
            Me.BdsEntete.CurrencyManager.Refresh()

            ' Reached only when every step succeeded.
            SetSelPrefabrication = True

        Catch Ex As Exception
            MessageBox.Show("Erreur lors de la Mise à jour de la Table Préfabrication" + vbCrLf + vbCrLf + Ex.Message, _
                             "SetsMat_Prefabrication", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    '------------------------------------------------------
    '-- MISE A JOUR TABLE PREFABRICATION A PARTIR DE LA TABLE REFERENCE CHARGEE
    '-- UTILISATEUR IMPOSSIBLE SI PREFAB EXISTE
    '-- (Uniquement données parent sans troçon)
    '------------------------------------------------------
    Private Function SetsMat_Prefabrication(ByVal AddRows As Boolean) As Boolean
        ' Same merge rules as SetSelPrefabrication, but the source is every reference row of the
        ' current output instead of the grid selection. AddRows False replaces the prefabrication
        ' rows; True merges into them.
        Dim sel As String
        Dim sMat_PrefabricationRows() As TelreNex.DsDatas.sMat_PrefabricationRow
        Dim sMat_ReferenceRows() As TelreNex.DsDatas.sMat_ReferenceRow


        Try
            sMat_ReferenceRows = Ds_Datas.sMat_Reference.Select("NoSortie='" & m_CurNoSortie & "'")
            sMat_PrefabricationRows = Ds_Datas.sMat_Prefabrication.Select("NoSortie='" & m_CurNoSortie & "'")

            '-- EFFACE DONNES EXISTANTES TABLE PREFAB
            If AddRows = False Then
                For Each rowP As DataRow In sMat_PrefabricationRows
                    rowP.Delete()
                Next
            End If

            ' With no reference rows the call only clears (or keeps) the prefabrication rows and
            ' still returns True.
            If sMat_ReferenceRows.Length > 0 Then
                Dim sMat_PrefabricationRow As TelreNex.DsDatas.sMat_PrefabricationRow

                For Each sMat_ReferenceRow As TelreNex.DsDatas.sMat_ReferenceRow In sMat_ReferenceRows
                    ' A deleted row's field values cannot be read, so such rows are skipped.
                    If sMat_ReferenceRow.RowState <> DataRowState.Deleted Then
                        ' Reading NoTroncon through the typed property raises an error if the
                        ' column holds DBNull, which ends the loop through the Catch.
                        If sMat_ReferenceRow.NoTroncon = 0 Then
                            '------------------------------------------------------------------------
                            '-- 0.1 - SELECTIONNE ARTICLE
                            sel = "NoSortie='" & sMat_ReferenceRow.NoSortie.ToString & "' And Tarif='" & sMat_ReferenceRow.Tarif.ToString & _
                                  "' And NoArticle='" & sMat_ReferenceRow.NoArticle.ToString & "'"
                            ' Example: reference rows of Tarif A and article 100 with NoTroncon 0
                            ' and Qte 4 and 6 give one prefabrication row with Qte 10 and MQte 10.
                            sMat_PrefabricationRows = Ds_Datas.sMat_Prefabrication.Select(sel)

                            If sMat_PrefabricationRows.Length = 0 Then
                                '-- 0.2 - CREE ET AJOUTE LIGNE SI AUCUNE
                                sMat_PrefabricationRow = Me.AddNewRowPrf(sMat_ReferenceRow)
                                If Not sMat_PrefabricationRow Is Nothing Then
                                    Ds_Datas.sMat_Prefabrication.AddsMat_PrefabricationRow(sMat_PrefabricationRow)
                                End If
                            Else
                                '-- 0.3 - SINON ADD Qte
                                sMat_PrefabricationRows(0).Qte += sMat_ReferenceRow.Qte
                                ' MQte grows with Qte so the summed initial quantity stays equal
                                ' to the summed working quantity.
                                sMat_PrefabricationRows(0).MQte += sMat_ReferenceRow.Qte
                            End If
                        Else
                            '-- 1.1 - CREE ET AJOUTE LIGNE REQUETE
                            sMat_PrefabricationRow = Me.AddNewRowPrf(sMat_ReferenceRow)
                            If Not sMat_PrefabricationRow Is Nothing Then
                                ' Only Qte is forced here, so MQte keeps the reference quantity.
                                ' For example, a 12.5 m section gives Qte 1 and MQte 12.5, whereas
                                ' the selection path sets both to 1.
                                If sMat_ReferenceRow.NoTroncon > 0 Or sMat_ReferenceRow.Longueur > 0 Then
                                    '------------------------------------------------------------------------
                                    '-- SI TROÇONNABLE TRAIT  : FORCE Qte=1 - Unité='pce'
                                    sMat_PrefabricationRow.Qte = 1
                                    sMat_PrefabricationRow.Unité = "pce"
                                End If

                                Ds_Datas.sMat_Prefabrication.AddsMat_PrefabricationRow(sMat_PrefabricationRow)

                            End If

                        End If
                    End If
                Next
            End If

            ' Reached only when every step succeeded.
            SetsMat_Prefabrication = True

        Catch Ex As Exception
            ' The message titles for the two update functions are the same, so the text alone does
            ' not tell which source failed.
            MessageBox.Show("Erreur lors de la Mise à jour de la Table Préfabrication" + vbCrLf + vbCrLf + Ex.Message, _
                             "SetsMat_Prefabrication", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    '------------------------------------------------------
    '-- AJOUTE NOUVELLE LIGNE TABLE PREFABRICATION
    '------------------------------------------------------
    Private Function AddNewRowPrf(ByVal iRow As DataRow) As TelreNex.DsDatas.sMat_PrefabricationRow
        ' Builds a detached row from a reference row. The caller adds it to the table, and an error
        ' raised while filling any field is passed on to the caller.
        AddNewRowPrf = Nothing

        Try
            Dim sMat_PrefabricationRow As TelreNex.DsDatas.sMat_PrefabricationRow = Ds_Datas.Tables("sMat_Prefabrication").NewRow

            With sMat_PrefabricationRow
                .NoSortie = iRow("NoSortie").ToString
                ' The index counts only rows already in the table, so rows built but not yet added
                ' are not seen.
                .Index = Me.GetNewPrfIndex(.NoSortie)
                .ObjectType = iRow("ObjectType").ToString
                .Tarif = iRow("Tarif").ToString

                .NoTarifCAN = ConvertToShort(iRow("NoTarifCAN").ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow("NoCAN").ToString, 0, 0)
                .NoArticle = iRow("NoArticle").ToString
                .Désignation = iRow("Désignation").ToString
                ' Qte and EDV are assigned without conversion, so a null there raises an error to
                ' the caller.
                .Qte = iRow("Qte")
                .MQte = iRow("Qte")   '-- QTE INITIALE (AVANT MODIF UTILISATEUR)
                .Unité = iRow("Unité").ToString
                .EDV = iRow("EDV")
                .Dimension = iRow("Dimension").ToString
                .Dimension = iRow("Dimension").ToString
                ' Section number and length are converted from text, unlike AddNewRowPrfSel, which
                ' copies them only when the cell is not DBNull.
                .NoTroncon = ConvertToInteger(iRow("NoTroncon").ToString, 0, 0)
                .Longueur = ConvertToDouble(iRow("Longueur").ToString, 0, 0)
                ' The four prices are copied here; AddNewRowPrfSel does not copy them from the
                ' grid.
                .PrixNet = ConvertToSingle(iRow("PrixNet").ToString, 0, 0)
                .PrixBrut = ConvertToSingle(iRow("PrixBrut").ToString, 0, 0)
                .PrixPrefab = ConvertToSingle(iRow("PrixPrefab").ToString, 0, 0)
                .PrixTotal = ConvertToSingle(iRow("PrixTotal").ToString, 0, 0)
            End With

            AddNewRowPrf = sMat_PrefabricationRow

        Catch Ex As Exception
            ' Throw without an argument passes on the original exception with its stack trace.
            AddNewRowPrf = Nothing
            Throw
        End Try

    End Function

    '------------------------------------------------------
    '-- AJOUTE NOUVELLE LIGNE TABLE PREFABRICATION
    '-- A PARTIR DE LIGNES REQUETES SÉLECTIONNÉES
    '------------------------------------------------------
    Private Function AddNewRowPrfSel(ByVal iRow As UltraGridRow) As DataRow
        ' Builds a detached row from a grid row, and passes any exception on to the caller.
        AddNewRowPrfSel = Nothing

        Try
            ' Same fields as AddNewRowDebitageSel but built on the prefabrication table, with the
            ' index taken from GetNewPrfIndex.
            Dim sMat_PrefabricationRow As TelreNex.DsDatas.sMat_PrefabricationRow = Ds_Datas.Tables("sMat_Prefabrication").NewRow

            With sMat_PrefabricationRow
                .NoSortie = iRow.Cells("NoSortie").Value.ToString
                .Index = GetNewPrfIndex(.NoSortie)
                .ObjectType = iRow.Cells("ObjectType").Value.ToString
                .Tarif = iRow.Cells("Tarif").Value.ToString

                .NoTarifCAN = ConvertToShort(iRow.Cells("NoTarifCAN").Value.ToString, 0, 0)
                .NoCAN = ConvertToSingle(iRow.Cells("NoCAN").Value.ToString, 0, 0)
                .NoArticle = iRow.Cells("NoArticle").Value.ToString
                .Désignation = iRow.Cells("Désignation").Value.ToString
                ' Assigned without conversion, so a DBNull quantity or EDV raises an error to the
                ' caller.
                .Qte = iRow.Cells("Qte").Value
                .MQte = iRow.Cells("Qte").Value    '-- QTE INITIALE (AVANT MODIF UTILISATEUR)
                .Unité = iRow.Cells("Unité").Value.ToString
                .EDV = iRow.Cells("EDV").Value
                .Dimension = iRow.Cells("Dimension").Value.ToString
                If Not iRow.Cells("NoTroncon").Value Is DBNull.Value Then
                    .NoTroncon = iRow.Cells("NoTroncon").Value
                End If              '-- SI Null => Mise à 0 par BD
                If Not iRow.Cells("Longueur").Value Is DBNull.Value Then
                    .Longueur = iRow.Cells("Longueur").Value
                End If                '-- SI Null => Mise à 0 par BD
            End With

            AddNewRowPrfSel = sMat_PrefabricationRow

        Catch Ex As Exception
            Throw
        End Try
    End Function

    '------------------------------------------------------
    '-- DONNE NOUVEAU INDEX PREFABRICATION POUR LA NOUVELLE REFERENCE
    '------------------------------------------------------
    Private Function GetNewPrfIndex(ByVal NoSortie As String) As Integer
        Dim maxindex As Object

        GetNewPrfIndex = 0
        ' Example: indexes 2 and 7 for this output give 8; no row for the output gives 0.
        maxindex = Ds_Datas.sMat_Prefabrication.Compute("Max([Index])", "NoSortie ='" & NoSortie & "'")

        If Not maxindex Is Nothing Then
            If Not maxindex Is DBNull.Value Then
                GetNewPrfIndex = CInt(maxindex) + 1
            End If
        End If
    End Function
#End Region

    ''' <summary>
    ''' One handler serves the four print buttons and chooses the list by the button Name. Option
    ''' Compare Text makes the comparisons ignore case, and a sender that is not an UltraButton
    ''' makes CType fail.
    ''' </summary>
    Private Sub BtnImpRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpMateriel.Click, BtnImpDebitage.Click, _
                                                                                                     BtnImpRef.Click, BtnImpPrefabrication.Click
        Dim curBtn As UltraButton
        Dim btnName As String

        curBtn = CType(sender, UltraButton)
        btnName = curBtn.Name

        ' A button whose name matches none of the four does nothing.
        If btnName = "BtnImpRef" Then
            Me.PrMs_Reference()
        ElseIf btnName = "BtnImpMateriel" Then
            PrMs_Materiel()
        ElseIf btnName = "BtnImpPrefabrication" Then
            PrMs_Pefabrication()
        ElseIf btnName = "BtnImpDebitage" Then
            PrMs_Debitage()
        End If
    End Sub

    '--------------------------------------------------------------
    '-- IMPRESSION LISTE MATERIEL
    '--------------------------------------------------------------
    Private Sub PrMs_Materiel()
        ' A new standalone table receives the printed rows, so the rows of Ds_Datas are not
        ' changed by printing.
        Dim sMat_MaterielTb As New TelreNex.DsDatas.sMat_MaterielDataTable
        Dim sMat_MaterielRow As TelreNex.DsDatas.sMat_MaterielRow
        Dim row As UltraGridRow
        Dim rowEnum As RowEnumerator

        rowEnum = Me.GridMateriel.Rows.GetEnumerator
        ' The enumerator walks the grid's Rows collection in its current order, so the print
        ' follows the user's sorting.
        Do While rowEnum.MoveNext
            row = rowEnum.Current

            ' Rows hidden by a grid filter are left out, so the print matches what the filter
            ' shows.
            If Not row.IsFilteredOut Then  '-- ONLY NON FILTERED ROW 
                sMat_MaterielRow = sMat_MaterielTb.NewRow

                With sMat_MaterielRow
                    .NoSortie = row.Cells("NoSortie").Text
                    .Tarif = row.Cells("Tarif").Text
                    .NoArticle = row.Cells("NoArticle").Text
                    ' Numeric columns take the cell Value directly and must hold a value of the
                    ' column's type, while text columns take the displayed Text.
                    .Index = row.Cells("Index").Value
                    .NoTarifCAN = row.Cells("NoTarifCAN").Value
                    .NoCAN = row.Cells("NoCAN").Value
                    .Qte = row.Cells("Qte").Value
                    .MQte = row.Cells("MQte").Value
                    .Majoration = row.Cells("Majoration").Value
                    .Désignation = row.Cells("Désignation").Text
                    .Unité = row.Cells("Unité").Text
                    .EDV = row.Cells("EDV").Value
                    .Dimension = row.Cells("Dimension").Text
                    .PrixNet = row.Cells("PrixNet").Value
                    .PrixBrut = row.Cells("PrixBrut").Value
                    .PrixPrefab = row.Cells("PrixPrefab").Value
                    .PrixTotal = row.Cells("PrixTotal").Value

                    sMat_MaterielTb.Rows.Add(sMat_MaterielRow)
                End With
            End If
        Loop

        ' An empty grid, or one whose rows are all filtered out, gives a warning instead of a
        ' report.
        If sMat_MaterielTb.Rows.Count > 0 Then
            ' The header view keeps only the current, non-deleted header row of the current output
            ' number.
            Dim Vue_Entête As New DataView(Ds_Datas.sMat_Entete, "NoSortie='" & m_CurNoSortie.ToString & "'", _
                                           "NoSortie", DataViewRowState.CurrentRows)

            Dim Vue_Détail As New DataView(sMat_MaterielTb)

            ' The report window gets the report kind and both views before Show.
            Dim rw As New RpwMateriel()

            With rw
                .ReportDétail = RpDétail.rpMateriel
                .Data_Entête = Vue_Entête
                .Data_Détail = Vue_Détail

                .Show()
            End With
        Else
            MessageBox.Show("Aucune data à imprimer !.", "Impression de la liste Materiel", _
                     MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    '--------------------------------------------------------------
    '-- IMPRESSION LISTE PREFABRICATION
    '--------------------------------------------------------------
    Private Sub PrMs_Pefabrication()
        ' Same steps as PrMs_Materiel, with the section number and length also copied.
        Dim sMat_PrefabricationTb As New TelreNex.DsDatas.sMat_PrefabricationDataTable
        Dim sMat_PrefabricationRow As TelreNex.DsDatas.sMat_PrefabricationRow
        Dim row As UltraGridRow
        Dim rowEnum As RowEnumerator

        rowEnum = Me.GridPrefabrication.Rows.GetEnumerator
        Do While rowEnum.MoveNext
            row = rowEnum.Current

            If Not row.IsFilteredOut Then  '-- ONLY NON FILTERED ROW 
                sMat_PrefabricationRow = sMat_PrefabricationTb.NewRow

                With sMat_PrefabricationRow
                    .NoSortie = row.Cells("NoSortie").Text
                    .Tarif = row.Cells("Tarif").Text
                    .NoArticle = row.Cells("NoArticle").Text
                    ' Numeric cells are read as Value and must hold a value of the column's type.
                    .Index = row.Cells("Index").Value
                    .NoTarifCAN = row.Cells("NoTarifCAN").Value
                    .NoCAN = row.Cells("NoCAN").Value
                    .Qte = row.Cells("Qte").Value
                    .MQte = row.Cells("MQte").Value
                    .Majoration = row.Cells("Majoration").Value
                    .Désignation = row.Cells("Désignation").Text
                    .Unité = row.Cells("Unité").Text
                    .EDV = row.Cells("EDV").Value
                    .Dimension = row.Cells("Dimension").Text
                    ' NoTroncon and Longueur are copied so the prefabrication report can show
                    ' sectioned lines.
                    .NoTroncon = row.Cells("NoTroncon").Value
                    .Longueur = row.Cells("Longueur").Value
                    .PrixNet = row.Cells("PrixNet").Value
                    .PrixBrut = row.Cells("PrixBrut").Value
                    .PrixPrefab = row.Cells("PrixPrefab").Value
                    .PrixTotal = row.Cells("PrixTotal").Value

                    sMat_PrefabricationTb.Rows.Add(sMat_PrefabricationRow)
                End With
            End If
        Loop

        ' An empty grid, or one whose rows are all filtered out, gives a warning instead of a
        ' report.
        If sMat_PrefabricationTb.Rows.Count > 0 Then
            Dim Vue_Entête As New DataView(Ds_Datas.sMat_Entete, "NoSortie='" & m_CurNoSortie.ToString & "'", _
                                           "NoSortie", DataViewRowState.CurrentRows)

            Dim Vue_Détail As New DataView(sMat_PrefabricationTb)

            Dim rw As New RpwMateriel()

            With rw
                ' Same report window as the material list, switched by the report kind.
                .ReportDétail = RpDétail.rpPrefabrication
                .Data_Entête = Vue_Entête
                .Data_Détail = Vue_Détail

                .Show()
            End With
        Else
            MessageBox.Show("Aucune data à imprimer !.", "Impression de la liste de Préfabrication", _
                       MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    '--------------------------------------------------------------
    '-- IMPRESSION LISTE DEBITAGE
    '--------------------------------------------------------------
    Private Sub PrMs_Debitage()
        Dim sMat_DebitageTb As New TelreNex.DsDatas.sMat_DebitageDataTable
        Dim sMat_DebitageRow As TelreNex.DsDatas.sMat_DebitageRow
        Dim row As UltraGridRow
        Dim rowEnum As RowEnumerator
        ' Holds whichever debitage grid is shown, so the print follows the display option.
        Dim AcGrid As UltraGrid

        ' Matches the visibility set in OptRegroupDebitage_CheckedValueChanged: regrouped grid
        ' when checked, detail grid otherwise.
        If OptDebitageRegroup.Checked Then
            AcGrid = GridDebitageRegroup
        Else
            AcGrid = GridDebitage
        End If

        rowEnum = AcGrid.Rows.GetEnumerator
        Do While rowEnum.MoveNext
            row = rowEnum.Current

            ' Filtered rows of the chosen grid are left out, as in the other lists.
            If Not row.IsFilteredOut Then  '-- ONLY NON FILTERED ROW 
                sMat_DebitageRow = sMat_DebitageTb.NewRow

                With sMat_DebitageRow
                    .NoSortie = row.Cells("NoSortie").Text
                    .Tarif = row.Cells("Tarif").Text
                    .NoArticle = row.Cells("NoArticle").Text
                    .Index = row.Cells("Index").Value
                    .NoTarifCAN = row.Cells("NoTarifCAN").Value
                    .NoCAN = row.Cells("NoCAN").Value
                    .Qte = row.Cells("Qte").Value
                    .MQte = row.Cells("MQte").Value
                    .Majoration = row.Cells("Majoration").Value
                    .Désignation = row.Cells("Désignation").Text
                    .Unité = row.Cells("Unité").Text
                    .EDV = row.Cells("EDV").Value
                    .Dimension = row.Cells("Dimension").Text
                    ' Rows of the regrouped grid must expose the same column keys as the detail
                    ' grid, or these cell reads fail.
                    .NoTroncon = row.Cells("NoTroncon").Value
                    .Longueur = row.Cells("Longueur").Value
                    .PrixNet = row.Cells("PrixNet").Value
                    .PrixBrut = row.Cells("PrixBrut").Value
                    .PrixPrefab = row.Cells("PrixPrefab").Value
                    .PrixTotal = row.Cells("PrixTotal").Value

                    sMat_DebitageTb.Rows.Add(sMat_DebitageRow)
                End With
            End If
        Loop

        ' An empty selection of rows gives the warning instead of a report.
        If sMat_DebitageTb.Rows.Count > 0 Then
            Dim Vue_Entête As New DataView(Ds_Datas.sMat_Entete, "NoSortie='" & m_CurNoSortie.ToString & "'", _
                                           "NoSortie", DataViewRowState.CurrentRows)

            Dim Vue_Détail As New DataView(sMat_DebitageTb)

            Dim rw As New RpwMateriel()

            With rw
                ' The same report window again, switched to the debitage layout by the report
                ' kind.
                .ReportDétail = RpDétail.rpDebitage
                .Data_Entête = Vue_Entête
                .Data_Détail = Vue_Détail

                .Show()
            End With
        Else
            MessageBox.Show("Aucune data à imprimer !.", "Impression de la liste de Débitage", _
                       MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub
End Class
