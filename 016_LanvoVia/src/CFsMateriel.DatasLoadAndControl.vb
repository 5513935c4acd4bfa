' Option Compare Text makes every string comparison in this file ignore case, including the empty
' NoSortie test and the Select Case on sort indicators. The partial form class fills the form's
' material and catalogue datasets, checks and saves them, prints the symbol-reference report and
' loads tariffs on demand. Data arrives through LoadDatas and LoadDatasCatalogue. ContrôleDatas
' runs the checks in a fixed order: headers first, so that their exit numbers are set before
' ExistNoSortie compares the child tables against them. It then offers a save through UpdateDatas,
' which hands the changes to DataUpdated listeners and keeps them pending if a listener reports an
' error. Tariffs are loaded by raising LoadCatalogue, and every step reports through the shared
' StatusBar panels and progress bar.
Option Compare Text

Imports TelreNex
Imports ObnoTia

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Report"

    ''' <summary>
    ''' Builds a DataView sort string from the sorted columns of the reference grid's first band, in
    ''' their sort priority, so the report lists rows in the order the user sees. For example, Tarif
    ''' ascending then Désignation descending gives "Tarif ASC, Désignation DESC". When no column is
    ''' sorted, a fixed default order is used.
    ''' </summary>
    Private Sub PrMs_Reference()
        Dim m_Critère As String
        Dim VwEntete As DataView
        Dim VwDetail As DataView
        Dim SortedColumns As Infragistics.Win.UltraWinGrid.SortedColumnsCollection = GridAcReference.DisplayLayout.Bands.Item(0).SortedColumns
        Dim I As Integer

        m_Critère = ""
        If SortedColumns.Count > 0 Then
            For I = 0 To SortedColumns.Count - 1
                m_Critère = m_Critère + SortedColumns(I).Key

                ' An indicator of None adds no direction, which leaves only the bare key, and
                ' DataView sorts a bare key ascending.
                Select Case SortedColumns(I).SortIndicator
                    Case Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                        m_Critère = m_Critère + " ASC"
                    Case Infragistics.Win.UltraWinGrid.SortIndicator.Descending
                        m_Critère = m_Critère + " DESC"
                    Case Infragistics.Win.UltraWinGrid.SortIndicator.None
                End Select

                ' The separator goes between entries only, so the string never ends with a comma.
                If Not I = SortedColumns.Count - 1 Then
                    m_Critère = m_Critère + ", "
                End If
            Next
        Else
            m_Critère = "NoTroncon,Tarif,  Désignation, NoArticle"
        End If

        'Mise en place de la requete d'affichage des reports
        VwEntete = New DataView(Ds_Datas.sMat_Entete, "NoSortie='" + m_CurNoSortie.ToString + "'", "NoSortie", DataViewRowState.CurrentRows)
        ' The header view and the detail view use the same exit-number filter and CurrentRows, so
        ' rows marked deleted stay out of the report.
        VwDetail = New DataView(Ds_Datas.sMat_Reference, "NoSortie='" + m_CurNoSortie.ToString + "'", "NoSortie", DataViewRowState.CurrentRows)
        ' This sort replaces the "NoSortie" sort given to the constructor.
        VwDetail.Sort = m_Critère
        ' Each call opens a new report window, shown non-modally, so several reports can be open
        ' at once.
        With New RpwMateriel
            .ReportDétail = RpDétail.rpReferences
            .Data_Entête = VwEntete
            .Data_Détail = VwDetail
            .Show()
        End With

    End Sub
#End Region

#Region "Load Datas"

    ''' <summary>
    ''' Replaces the contents of Ds_Datas with the listed tables of DataSet. Binding and calculation
    ''' events are paused while the rows arrive. The method returns True on success. On an exception
    ''' it shows the message and returns False, because no Return runs in that case.
    ''' </summary>
    Private Function LoadDatas(ByVal DataSet As TelreNex.DsDatas) As Boolean
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Listes Matériel..."
        StatusBar.Refresh()
        Try

            ' Pausing header binding keeps bound controls from refreshing for each merged row. The
            ' Finally block resumes it even when a merge throws.
            BdsEntete.SuspendBinding()
            UltraCalcManager.EventManager.AllEventsEnabled = False


            ' Clear empties every table of Ds_Datas first, so rows from a previous load never mix
            ' with the new ones. Tables that are not merged below stay empty.
            Ds_Datas.Clear()

            Ds_Datas.sMat_Entete.Merge(DataSet.sMat_Entete)
            Ds_Datas.sMat_Reference.Merge(DataSet.sMat_Reference)
            Ds_Datas.sMat_Materiel.Merge(DataSet.sMat_Materiel)
            Ds_Datas.sMat_Prefabrication.Merge(DataSet.sMat_Prefabrication)
            Ds_Datas.sMat_Debitage.Merge(DataSet.sMat_Debitage)

            Ds_Datas.sCom_Client.Merge(DataSet.sCom_Client)
            Ds_Datas.sCom_Objet.Merge(DataSet.sCom_Objet)





            ' Returning from inside the Try still runs the Finally block, so binding and events
            ' come back on this path as well.
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Listes Matériel !." + vbCrLf + ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Re-enabled once the merge is over, so formulas see the full set at once.
            UltraCalcManager.EventManager.AllEventsEnabled = True
            BdsEntete.ResumeBinding()
            StatusBar.Panels("Status").Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Merges the catalogue dataset into Ds_Catalogue without clearing it first. With
    ''' preserveChanges False, incoming rows overwrite the current values of rows that share the
    ''' same primary key. Returns False if the merge or SetDefTarif throws.
    ''' </summary>
    Private Function LoadDatasCatalogue(ByVal DataSet As TelreNex.DsCatalogue) As Boolean
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des Catalogues..."
        StatusBar.Refresh()
        Try

            Ds_Catalogue.Merge(DataSet, False)

            ' SetDefTarif runs only after the merge succeeds; a failing merge skips it.
            SetDefTarif()

            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des Catalogues !." + vbCrLf + ex.Message, "SetDatasCatalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("Status").Text = ""
        End Try
    End Function
#End Region

#Region "Update Datas"

    ''' <summary>
    ''' Commits pending edits, takes only the changed rows and raises DataUpdated so a listener can
    ''' store them and fill in the counts and the error flag on AppErrs. Changes are accepted only
    ''' when no error was flagged. When nothing has changed, no event is raised, the method still
    ''' returns True and the panels show the counts AppErrs was built with.
    ''' </summary>
    Private Function UpdateDatas() As Boolean
        ' AppErrs starts with UpdateError False, so the paths that raise no event still reach the
        ' success branch below.
        Dim AppErrs As TelreNex.UpdateDataEndEventArgs = New TelreNex.UpdateDataEndEventArgs(Nothing, Nothing, 0, 0, 0, False)

        ' EndEdit on each binding source pushes the value still being edited into its row; without
        ' it, HasChanges would miss that edit.
        BdsEntete.EndEdit()
        BdsMateriel.EndEdit()
        BdsPrefabrication.EndEdit()
        BdsDebitage.EndEdit()
        BdsDebitageRegroup.EndEdit()
        BdsAcReference.EndEdit()

        Try


            StatusBar.Panels("Updated").Text = String.Empty
            StatusBar.Panels("Deleted").Text = String.Empty
            StatusBar.Panels("Added").Text = String.Empty

            StatusBar.Panels("Status").Text = "Veuillez patienter, Enregistrements des listes Matériels..."
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = 100
            StatusBar.Refresh()

            If Ds_Datas.HasChanges = True Then

                ' GetChanges returns a separate dataset holding only the added, modified and
                ' deleted rows, so listeners receive just what must be saved.
                Dim MyChangedDataSet As DsDatas = Ds_Datas.GetChanges()

                If MyChangedDataSet IsNot Nothing Then

                    ' If any changed row carries a row error, nothing is sent and the changes stay
                    ' pending.
                    If MyChangedDataSet.HasErrors() Then
                        MessageBox.Show("Erreur lors de l'enregistrement des listes Matériels !.", "UpdateDatas <HasErrors> ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        AppErrs.UpdateError = True
                    Else
                        ' Invoked whenever data is updated, passing the changed Data and all Data 

                        AppErrs.DataSetChange = MyChangedDataSet
                        AppErrs.DataSet = Ds_Datas
                        ' Listeners run before the next line and may set UpdateError and the three
                        ' counts on AppErrs, which are read straight afterwards.
                        RaiseEvent DataUpdated(Me, AppErrs)


                        If AppErrs.UpdateError = False Then
                            StatusBar.Panels("Status").Text = "listes Matériels enregistrée(s)..."
                            ' AcceptChanges marks all rows unchanged so the same changes are not
                            ' sent again. It is skipped on error, which leaves them pending for a
                            ' retry.
                            Ds_Datas.AcceptChanges()
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des listes Matériels !." + vbCrLf + ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            AppErrs.UpdateError = True
        End Try

        If AppErrs.UpdateError Then
            StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des listes Matériels !."
        Else
            StatusBar.Panels("Updated").Text = AppErrs.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = AppErrs.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = AppErrs.DatasAdded.ToString
            UpdateDatas = True
            ' The form's dirty flags are cleared only on success.
            DataChanged = False
            NewRecord = False
        End If

        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Refresh()
    End Function

#End Region

#Region "Test Datas"

    ''' <summary>
    ''' Runs the checks and then offers to save, whether or not a check returned ErrorControle,
    ''' since their results are not read. Only CtrlMatReference adds to m_CtrlDatasDeleted, which is
    ''' reset here so the Deleted panel counts this run alone.
    ''' </summary>
    Public Sub ContrôleDatas()
        Dim Rps As System.Windows.Forms.DialogResult

        m_CtrlDatasDeleted = 0

        CtrlMatEntete()
        CtrlMatReference()
        CtrlMatMateriel()
        CtrlMatPrefabrication()
        CtrlMatDebitage()

        Rps = MessageBox.Show("Voulez-vous sauvegarder les données ?.", "Contrôle les Datas", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If Rps = System.Windows.Forms.DialogResult.Yes Then
            ' UpdateDatas already clears DataChanged on success; this repeats it for the same
            ' case.
            If UpdateDatas() = True Then
                DataChanged = False
            End If
        End If


        ' The checks leave the progress bar at their last count, so it is reset here after the
        ' optional save.
        StatusBar.Panels("Status").Text = ""

        StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = 100
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0

    End Sub

    ''' <summary>
    ''' Gives a number from GetNewNoSortie to each header whose NoSortie is empty. Reading a field
    ''' of a deleted row throws, and the inner Catch skips that row while still counting it in the
    ''' progress. ErrorControle is returned only when the outer part fails.
    ''' </summary>
    Public Function CtrlMatEntete() As TelreNex.CtrlDataResult
        CtrlMatEntete = CtrlDataResult.Success

        StatusBar.Panels("Status").Text = "Veuillez patienter, Contrôle les entêtes ..."
        Try
            Dim I As Integer = 0
            Dim D As DsDatas.sMat_EnteteRow
            ' Count includes rows in every state, deleted ones too, which matches the rows the For
            ' Each over the table visits.
            Dim NumTotal As Integer = Ds_Datas.sMat_Entete.Count

            If Not NumTotal = 0 Then

                StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = NumTotal
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
                D = Nothing

                For Each D In Ds_Datas.sMat_Entete
                    Try
                        With D
                            If .NoSortie = String.Empty Then
                                .NoSortie = GetNewNoSortie()
                            Else
                            End If
                        End With
                    Catch ex As Exception
                        'Ignore (No row)
                    End Try
                    I += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = I
                    StatusBar.Refresh()
                Next
            End If

        Catch ex As Exception
            CtrlMatEntete = CtrlDataResult.ErrorControle
        End Try

        StatusBar.Panels("Status").Text = ""

    End Function

    ''' <summary>
    ''' Marks for deletion every reference row whose NoSortie has no header row, and adds each one
    ''' to m_CtrlDatasDeleted and the Deleted panel. Select() returns an array snapshot, so deleting
    ''' rows inside the loop does not disturb the enumeration. If this is called outside
    ''' ContrôleDatas, the counter continues from its previous value.
    ''' </summary>
    Public Function CtrlMatReference() As TelreNex.CtrlDataResult
        CtrlMatReference = CtrlDataResult.Success

        StatusBar.Panels("Status").Text = "Veuillez patienter, Contrôle les Références de symboles ..."
        Try
            Dim I As Integer = 0
            Dim D As DsDatas.sMat_ReferenceRow
            ' Count also includes rows already deleted, which Select() leaves out, so the progress
            ' bar can stop short of its maximum.
            Dim NumTotal As Integer = Ds_Datas.sMat_Reference.Count


            If Not NumTotal = 0 Then

                StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = NumTotal
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
                D = Nothing

                For Each D In Ds_Datas.sMat_Reference.Select()
                    Try
                        With D
                            ' ShowMessage is False, so no dialog appears for each row checked.
                            If Not ExistNoSortie(.NoSortie, False) Then
                                ' Delete marks the row for removal at save (a row added since the
                                ' load leaves the table); Select() listed only current rows.
                                .Delete()
                                m_CtrlDatasDeleted += 1
                                StatusBar.Panels("Deleted").Text = m_CtrlDatasDeleted.ToString
                            End If
                        End With
                    Catch ex As Exception
                        'Ignore (No row)
                    End Try
                    I += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = I
                    StatusBar.Refresh()
                Next
            End If

        Catch ex As Exception
            CtrlMatReference = CtrlDataResult.ErrorControle
        End Try

        StatusBar.Panels("Status").Text = ""
    End Function

    ''' <summary>
    ''' Applies the same orphan rule to the material list, iterating a Select() snapshot. Deletions
    ''' here are not counted in m_CtrlDatasDeleted.
    ''' </summary>
    Public Function CtrlMatMateriel() As TelreNex.CtrlDataResult
        CtrlMatMateriel = CtrlDataResult.Success

        StatusBar.Panels("Status").Text = "Veuillez patienter, Contrôle la liste de Materiel ..."
        Try
            Dim I As Integer = 0
            Dim D As DsDatas.sMat_MaterielRow
            Dim NumTotal As Integer = Ds_Datas.sMat_Materiel.Count


            If Not NumTotal = 0 Then

                StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = NumTotal
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
                D = Nothing

                For Each D In Ds_Datas.sMat_Materiel.Select()
                    Try
                        With D
                            ' Reading NoSortie from a row in the Deleted state would throw, so
                            ' such rows are passed over before the lookup.
                            If Not D.RowState = DataRowState.Deleted Then
                                If Not ExistNoSortie(.NoSortie, False) Then
                                    .Delete()
                                End If

                            End If
                        End With
                    Catch ex As Exception
                        'Ignore (No row)
                    End Try
                    I += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = I
                    StatusBar.Refresh()
                Next
            End If

        Catch ex As Exception
            CtrlMatMateriel = CtrlDataResult.ErrorControle
        End Try

        StatusBar.Panels("Status").Text = ""
    End Function

    ''' <summary>
    ''' Applies the same orphan rule to the prefabrication list, without counting deletions.
    ''' </summary>
    Public Function CtrlMatPrefabrication() As TelreNex.CtrlDataResult
        CtrlMatPrefabrication = CtrlDataResult.Success

        StatusBar.Panels("Status").Text = "Veuillez patienter, Contrôle la liste de Préfabrication ..."
        Try
            Dim I As Integer = 0
            Dim D As DsDatas.sMat_PrefabricationRow
            Dim NumTotal As Integer = Ds_Datas.sMat_Prefabrication.Count


            If Not NumTotal = 0 Then

                StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = NumTotal
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
                D = Nothing

                For Each D In Ds_Datas.sMat_Prefabrication.Select()
                    Try
                        With D
                            If Not ExistNoSortie(.NoSortie, False) Then
                                .Delete()
                            End If
                        End With
                    Catch ex As Exception
                        'Ignore (No row)
                    End Try
                    I += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = I
                    StatusBar.Refresh()
                Next
            End If

        Catch ex As Exception
            CtrlMatPrefabrication = CtrlDataResult.ErrorControle
        End Try

        StatusBar.Panels("Status").Text = ""
    End Function

    ''' <summary>
    ''' Applies the same orphan rule to the cutting list, without counting deletions.
    ''' </summary>
    Public Function CtrlMatDebitage() As TelreNex.CtrlDataResult
        CtrlMatDebitage = CtrlDataResult.Success

        StatusBar.Panels("Status").Text = "Veuillez patienter, Contrôle la liste de Débitage ..."
        Try
            Dim I As Integer = 0
            Dim D As DsDatas.sMat_DebitageRow
            Dim NumTotal As Integer = Ds_Datas.sMat_Debitage.Count


            If Not NumTotal = 0 Then

                StatusBar.Panels("ProgressBar").ProgressBarInfo.Minimum = 0
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = NumTotal
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
                D = Nothing

                For Each D In Ds_Datas.sMat_Debitage.Select()
                    Try
                        With D
                            If Not ExistNoSortie(.NoSortie, False) Then
                                .Delete()
                            End If
                        End With
                    Catch ex As Exception
                        'Ignore (No row)
                    End Try
                    I += 1
                    StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = I
                    StatusBar.Refresh()
                Next
            End If

        Catch ex As Exception
            CtrlMatDebitage = CtrlDataResult.ErrorControle
        End Try

        StatusBar.Panels("Status").Text = ""
    End Function

#End Region

    ''' <summary>
    ''' Looks up NoSortie through the header table's primary key, so that table must have one.
    ''' Callers that test for duplicates pass True to warn the user; the checks pass False.
    ''' </summary>
    Public Function ExistNoSortie(ByVal NoSortie As String, ByVal ShowMessage As Boolean) As Boolean
        ExistNoSortie = Ds_Datas.sMat_Entete.Rows.Contains(NoSortie)
        If ExistNoSortie And ShowMessage Then
            MessageBox.Show("Le No de Sortie existe déjà !.", "No Sortie existe",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Function


#Region "Import Materiel"

    ''' <summary>
    ''' Builds a one-item import list and shows the import dialog modally. The dialog object is
    ''' created on first use and reused on later calls, so it keeps whatever state the dialog
    ''' retains between showings.
    ''' </summary>
    Private Sub ImporteMateriel()
        Dim ImpItem As TelreNex.ImportItem = New TelreNex.ImportItem
        Dim ImpColl As TelreNex.ImportColl = New TelreNex.ImportColl

        If ObjImportData Is Nothing Then
            ObjImportData = New TelreNex.CFImportDatas
        End If

        ImpItem = New TelreNex.ImportItem

        With ImpItem
            .ImportName = "Materiel"
            .ImportDésignation = "Importation de la Sortie de Materiel"
            .ImportFlag = True
            .MsgTitle = "Importe les données SELREVEL"
            .MsgItem = "Importation de la Sortie de Materiel"
            .MsgSubItem = ""
        End With
        ImpColl.Add(ImpItem)


        With ObjImportData
            .ImportColl = ImpColl
            ' ShowDialog blocks until the user closes the import window.
            .ShowDialog()
        End With

    End Sub
#End Region

#Region "Charge Catalogue"

    ''' <summary>
    ''' Raises LoadCatalogue for Tarif only when that tariff is listed in TblListCatalogue and its
    ''' row is not yet Loaded. An unknown or already loaded tariff does nothing and still returns
    ''' True. Returns False after showing a message if anything throws.
    ''' </summary>
    Private Function LoadTarif(ByVal Tarif As String) As Boolean
        Dim ArrayTarifs As New ArrayList

        Try

            If Ds_Catalogue.TblListCatalogue.Rows.Contains(Tarif) Then
                Dim Row As DsCatalogue.TblListCatalogueRow = CType(Ds_Catalogue.TblListCatalogue.Rows.Find(New Object() {Tarif}), DsCatalogue.TblListCatalogueRow)

                If Row.Loaded = False Then
                    StatusBar.Panels("Status").Text = "Charge le Tarif " + Tarif + " ..."
                    StatusBar.Refresh()
                    ' Combo events stay off during the combo action and the catalogue load.
                    ' Finally turns them back on whether or not a load happened or an error
                    ' occurred.
                    CbDefTarif.EventManager.AllEventsEnabled = False
                    CbDefTarif.PerformAction(CType(2, Infragistics.Win.UltraWinGrid.UltraComboAction))
                    ' This method does not set Row.Loaded itself, so another call raises the event
                    ' again unless a handler has changed that flag.
                    RaiseEvent LoadCatalogue(Me, New LoadCatalogueEndEventArgs(Tarif))
                    StatusBar.Panels("Status").Text = "Tarif " + Tarif + " Chargé..."
                    StatusBar.Refresh()

                End If
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors du chargement d'un Tarifs !.", "LoadTarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Refresh()
            CbDefTarif.EventManager.AllEventsEnabled = True

        End Try
    End Function

    ''' <summary>
    ''' Collects the distinct tariffs used by iTbl rows of the current exit and loads each unloaded
    ''' one as LoadTarif does. iTbl needs NoSortie and Tarif columns. For example, rows with tariffs
    ''' A, B, A give A then B, so at most two events are raised.
    ''' </summary>
    Private Function LoadTarifs(ByVal iTbl As DataTable) As Boolean
        Dim ArrayTarifs As New ArrayList
        Try

            'récupére tous les tarifs par rapport à la sortie
            Dim VwTarifs As New DataView(iTbl, "NoSortie='" + m_CurNoSortie + "'", "Tarif ASC", DataViewRowState.CurrentRows)
            ' ToTable with distinct True keeps one row per tariff value, in the view's ascending
            ' order.
            Dim TblTarif As DataTable = VwTarifs.ToTable(True, "Tarif")
            Dim R As DataRow

            If TblTarif.Rows.Count > 0 Then
                For Each R In TblTarif.Rows
                    ArrayTarifs.Add(R.Item("Tarif"))
                Next
            End If

            If ArrayTarifs.Count > 0 Then
                For Each I As String In ArrayTarifs

                    If Ds_Catalogue.TblListCatalogue.Rows.Contains(I) Then
                        Dim Row As DsCatalogue.TblListCatalogueRow = CType(Ds_Catalogue.TblListCatalogue.Rows.Find(New Object() {I}), DsCatalogue.TblListCatalogueRow)

                        If Row.Loaded = False Then
                            StatusBar.Panels("Status").Text = "Charge le Tarif " + I + " ..."
                            StatusBar.Refresh()
                            CbDefTarif.EventManager.AllEventsEnabled = False
                            CbDefTarif.PerformAction(CType(2, Infragistics.Win.UltraWinGrid.UltraComboAction))
                            RaiseEvent LoadCatalogue(Me, New LoadCatalogueEndEventArgs(I))
                            StatusBar.Panels("Status").Text = "Tarif " + I + " Chargé..."
                            StatusBar.Refresh()
                        End If
                    End If

                Next
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors du chargement des tarifs !.", "Chargement des tarifs Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Refresh()
            ' Re-enabled once, after the loop, so combo events stay off across all tariffs loaded
            ' in between.
            CbDefTarif.EventManager.AllEventsEnabled = True
        End Try
    End Function

#End Region

End Class
