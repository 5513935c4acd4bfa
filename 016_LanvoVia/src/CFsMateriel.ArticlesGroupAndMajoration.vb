' Refreshes catalogue data in the material lists of the form, groups the material of selected
' exits into a new grouping exit, toggles surcharge columns, and handles mail links, merged cells
' and tooltips. MajArticles commits pending edits, selects the rows of the current exit, and looks
' each row up through GetNoArticle and GetArticleTexte. Those two methods hand their results back
' through the shared fields m_ArticleTexteRow and m_ArticlePrixRows rather than through return
' values. Grouping must run SetNewGroupSortie first, because it sets NewNoSortieRegroup, and only
' then GroupMat and ImportGroupMateriel. Option Compare Text makes every string comparison and
' Select Case here case-insensitive.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Imports MelviBex.CsStringConverter
Imports MelviBex.CsXmlProfil
Imports TelreNex
Imports TelreNex.DsCatalogue
Imports TelreNex.DsDatas

Imports System.Data.OleDb
Imports System.IO.Path
Imports MelviBex
Imports CalriBexInfragisticsShared

Imports System.Drawing.Color

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

    Public Delegate Sub DataUpdatedEventHandler(sender As Object, e As UpdateDataEndEventArgs)
#Region " Variables Membres de l'API "

#Region " Paramètres du Catalogue "
    Public Delegate Sub LoadCatalogueEventHandler(sender As Object, e As ObnoTia.LoadCatalogueEndEventArgs)
#End Region

#Region " Paramètres de l'affichage "
#End Region

#End Region

#Region " Déclaration des Variables & Constantes Privées "

#Region " Paramètres du Catalogue "
#End Region

#End Region

#Region " Contrôles "
#End Region

#Region "MAJ/Convertion Actions/Tri"

    ''' <summary>
    ''' iList picks the table: "Reference", "Materiel", "Prefabrication" or "Debitage". Any other
    ''' value leaves aData Nothing, so aData.Select throws and the outer Catch shows the error.
    ''' ProgressBar only controls whether the bar advances per row; its bounds and the status text
    ''' are set either way.
    ''' </summary>
    Private Sub MajArticles(ByVal iList As String, ByVal ProgressBar As Boolean)


        Dim aData As DataTable = Nothing
        Dim FoundRows() As DataRow
        Dim noTarif As String = String.Empty, NoArticle As String = String.Empty, Longueur As Double = 0
        Dim NoTroncon As Integer = 0


        ' Focus moves to ChpNoSortie and pending messages are processed before the grids are
        ' committed below.
        ChpNoSortie.Select()
        Application.DoEvents()
        Debug.WriteLine("MajArticles")

        ' UpdateData pushes cell edits into the binding sources, and EndEdit then commits them to
        ' the DataTables. Both must run before the Select further down, or it would read stale
        ' values.
        GridAcReference.UpdateData()
        GridMateriel.UpdateData()
        GridPrefabrication.UpdateData()
        GridDebitage.UpdateData()
        GridDebitageRegroup.UpdateData()


        BdsEntete.EndEdit()
        BdsAcReference.EndEdit()
        BdsMateriel.EndEdit()
        BdsPrefabrication.EndEdit()
        BdsDebitage.EndEdit()
        BdsDebitageRegroup.EndEdit()


        Try

            Select Case iList

                Case "Reference"
                    aData = Ds_Datas.sMat_Reference
                    ' Grid events stay off while rows are rewritten in bulk, so single cell
                    ' changes do not fire handlers. The Finally block turns them back on for the
                    ' same list.
                    GridAcReference.EventManager.AllEventsEnabled = False

                Case "Materiel"
                    aData = Ds_Datas.sMat_Materiel
                    GridMateriel.EventManager.AllEventsEnabled = False

                Case "Prefabrication"
                    aData = Ds_Datas.sMat_Prefabrication
                    GridPrefabrication.EventManager.AllEventsEnabled = False

                Case "Debitage"
                    aData = Ds_Datas.sMat_Debitage
                    GridDebitage.EventManager.AllEventsEnabled = False

            End Select

            ' Keeps only the rows of the current exit, ordered by ascending Tarif. Values are
            ' pasted into the filter expression as they are, so a quote in m_CurNoSortie makes
            ' Select throw into the outer Catch.
            FoundRows = aData.Select("NoSortie='" & m_CurNoSortie & "'", "Tarif ASC")

            LoadTarifs(aData)


            ' DataTable.Select returns an empty array when nothing matches, so the length test is
            ' what skips the loop. The Finally block still resets the status text in that case.
            If IsNothing(FoundRows) = False Then
                If FoundRows.Length > 0 Then

                    With StatusBar.Panels("ProgressBar").ProgressBarInfo
                        .Minimum = 0
                        .Maximum = FoundRows.Length
                        .Value = 0
                    End With
                    StatusBar.Panels("Status").Text = "Veuillez patienter, Actualisation de la liste des Articles ..."
                    StatusBar.Refresh()

                    ' Each row has its own Try, so a failing row shows a message and the loop goes
                    ' on. The progress bar still advances for that row.
                    For Each MyRow As DataRow In FoundRows
                        Try

                            ' Both values are reset for every row. Materiel rows read neither
                            ' column, so they keep 0 and never meet the quantity rules below.
                            NoTroncon = 0
                            Longueur = 0
                            noTarif = MyRow.Item("Tarif").ToString()
                            NoArticle = MyRow.Item("NoArticle").ToString()

                            Select Case iList
                                Case "Reference", "Prefabrication", "Debitage"
                                    ' A DBNull in either column makes CType throw before anything
                                    ' is written. The row is left as it was and the inner message
                                    ' is shown.
                                    NoTroncon = CType(MyRow.Item("NoTroncon"), Integer)
                                    Longueur = CType(MyRow.Item("Longueur"), Double)

                                Case "Materiel"

                            End Select

                            ' The return value is ignored; the shared fields filled by this call
                            ' are read below. An empty tarif leaves both fields Nothing and leads
                            ' to the zeroing branch.
                            GetNoArticle(noTarif, NoArticle)

                            If IsNothing(m_ArticleTexteRow) Then


                                ' Article not found: the codes and prices are zeroed and the unit
                                ' is blanked. Désignation and Dimension keep their old values.
                                With MyRow
                                    .Item("NoTarifCAN") = 0
                                    .Item("NoCAN") = 0
                                    .Item("Unité") = ""
                                    .Item("EDV") = 0
                                    .Item("PrixNet") = 0
                                    .Item("PrixBrut") = 0
                                    .Item("PrixPrefab") = 0
                                End With


                            Else


                                With MyRow
                                    ' TarifCAN is read as Short and NoCAN as Single, with 0 passed
                                    ' as the fallback value.
                                    .Item("NoTarifCAN") = ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                                    .Item("NoCAN") = ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)
                                    .Item("Désignation") = m_ArticleTexteRow("Désignation")
                                    .Item("Unité") = m_ArticleTexteRow("Unité")

                                End With


                                ' Only the first matching price row is used, in the table's own
                                ' order. When there are no price rows, the existing price columns
                                ' are left unchanged rather than zeroed.
                                If Not IsNothing(m_ArticlePrixRows) Then
                                    If m_ArticlePrixRows.Length > 0 Then
                                        With MyRow
                                            .Item("EDV") = m_ArticlePrixRows(0).EDV
                                            .Item("Dimension") = m_ArticlePrixRows(0).Dimension
                                            .Item("PrixNet") = m_ArticlePrixRows(0).PrixNet
                                            .Item("PrixBrut") = m_ArticlePrixRows(0).PrixBrut
                                            .Item("PrixPrefab") = m_ArticlePrixRows(0).PrixPrefab
                                        End With
                                    End If
                                End If

                                ' Quantity is Longueur divided by 100; for example, Longueur 250
                                ' gives Qte 2.5. Reference sets only Qte, while Prefabrication
                                ' also sets MQte. Materiel keeps its entered quantity.
                                Select Case iList

                                    Case "Reference"
                                        If Longueur > 0 Then
                                            MyRow.Item("Qte") = (Longueur / 100)
                                        End If

                                    Case "Materiel"

                                    Case "Prefabrication"

                                        If Longueur > 0 Then
                                            MyRow.Item("Qte") = (Longueur / 100)
                                            MyRow.Item("MQte") = (Longueur / 100)
                                        End If

                                    Case "Debitage"

                                        ' A cut piece with NoTroncon 3 and Longueur 250 counts as
                                        ' 1 "pce". With NoTroncon 0, the same length gives 2.5.
                                        ' And evaluates both operands, which is harmless here.
                                        If Longueur > 0 And NoTroncon > 0 Then
                                            MyRow.Item("Qte") = 1
                                            MyRow.Item("MQte") = 1
                                            MyRow.Item("Unité") = "pce"
                                        Else
                                            If Longueur > 0 Then
                                                MyRow.Item("Qte") = (Longueur / 100)
                                                MyRow.Item("MQte") = (Longueur / 100)
                                            End If
                                        End If

                                End Select

                            End If


                        Catch ex As Exception
                            MessageBox.Show("Une Erreur c'est produite lors de la mise à jour des Articles !.", "MajArticles Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                        If ProgressBar Then

                            With StatusBar.Panels("ProgressBar").ProgressBarInfo
                                .Maximum = FoundRows.Length
                                .Value += 1
                            End With
                            StatusBar.Refresh()
                        End If
                    Next

                End If
            End If


        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de la mise à jour des Articles !.", "MajArticles Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

            ' Runs after success or failure, so the bar, the status text, the grid events and the
            ' caption are always restored.
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Panels("Status").Text = "Actualisation terminé."
            StatusBar.Refresh()


            Select Case iList

                Case "Reference"
                    GridAcReference.EventManager.AllEventsEnabled = True
                    GridAcReference.Refresh()

                Case "Materiel"
                    GridMateriel.EventManager.AllEventsEnabled = True
                    GridMateriel.Refresh()

                Case "Prefabrication"
                    GridPrefabrication.EventManager.AllEventsEnabled = True
                    GridPrefabrication.Refresh()

                Case "Debitage"
                    GridDebitage.EventManager.AllEventsEnabled = True
                    GridDebitage.Refresh()
            End Select

            SetCaptionGrid()

        End Try


    End Sub


    ''' <summary>
    ''' Looks up NoArticle under m_DefTarif, but only when the member Tarif is not empty. Any
    ''' exception is swallowed, and Nothing is returned when no text row is found.
    ''' </summary>
    Public Function GetNoArticle(ByVal NoArticle As String) As Article_TexteRow

        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing

            If Tarif <> String.Empty Then
                GetArticleTexte(m_DefTarif, NoArticle)
            End If

        Catch ex As Exception
        End Try

        Return m_ArticleTexteRow

    End Function

    ''' <summary>
    ''' Same lookup, using the tarif the caller passes. Both fields are cleared first, so a failed
    ''' lookup never leaves the previous article's data behind.
    ''' </summary>
    Private Function GetNoArticle(ByVal Tarif As String, ByVal NoArticle As String) As Article_TexteRow

        Try
            m_ArticleTexteRow = Nothing
            m_ArticlePrixRows = Nothing

            If Tarif <> String.Empty Then
                GetArticleTexte(Tarif, NoArticle)
            End If

        Catch ex As Exception
        End Try

        Return m_ArticleTexteRow

    End Function


    ''' <summary>
    ''' Chargement de l'Article correspondant au lien Tarif/NoArticle
    ''' </summary>
    Private Sub GetArticleTexte(ByVal Tarif As String, ByVal NoArticle As String)

        ' The price filter is built by concatenating Tarif and NoArticle. It matches the same pair
        ' as the Find below.
        Dim aCriteria As String = "Tarif ='" + Tarif + "' And NoArticle='" + NoArticle + "'"

        Try

            If Not IsNothing(Ds_Catalogue.Article_Texte) Then
                If Ds_Catalogue.Article_Texte.Rows.Count > 0 Then
                    ' Rows.Find needs Article_Texte to have a primary key of (Tarif, NoArticle) in
                    ' that order. Without one it throws, the exception is swallowed, and both
                    ' fields stay Nothing. Price rows are searched only when a text row was found.
                    m_ArticleTexteRow = Ds_Catalogue.Article_Texte.Rows.Find(New Object() {Tarif, NoArticle})
                    If Not IsNothing(m_ArticleTexteRow) And Not IsNothing(Ds_Catalogue.Article_Prix) Then
                        m_ArticlePrixRows = Ds_Catalogue.Article_Prix.Select(aCriteria)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' If SetNewGroupSortie fails, nothing is grouped. On success the objects grid is re-sorted and
    ''' its first row selected.
    ''' </summary>
    Private Sub BtnGroupMat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGroupMat.Click

        If SetNewGroupSortie() Then
            DataChanged = GroupMat()

            GridObjets.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)
            GridObjets.Rows(0).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' Imports the material of every selected object. If an exception stops it, no Return runs, so
    ''' the function yields False, and DataChanged receives that.
    ''' </summary>
    Private Function GroupMat() As Boolean

        Try
            If GridObjets.Selected.Rows.Count > 0 Then
                Dim GridRow As UltraGridRow
                For Each GridRow In GridObjets.Selected.Rows

                    ImportGroupMateriel(GridRow.Cells("NoSortie").Text)
                Next
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du regroupement des objets" & vbCrLf & vbCrLf & ex.Message, "GroupMat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Example: two selected exits both hold article A, with Qte 3 and Qte 2. The first adds a
    ''' copied row with 3, and the second finds that row and raises it to 5. The search uses the
    ''' exit shown in ChpNoSortie, while copies get NewNoSortieRegroup, so merging relies on both
    ''' being the same.
    ''' </summary>
    Private Sub ImportGroupMateriel(ByVal NoSortie As String)
        Try

            Dim C As String = "NoSortie ='" + NoSortie + "'"
            Dim ListFoundRows() As DataRow = Ds_Datas.sMat_Materiel.Select(C)
            If ListFoundRows.Length > 0 Then
                Dim FoundRow As sMat_MaterielRow
                Dim AddNewMatRow As sMat_MaterielRow
                For Each FoundRow In ListFoundRows


                    C = "NoSortie='" + ChpNoSortie.Text + "' And Tarif='" + FoundRow.Tarif.ToString() + "' And NoArticle='" + FoundRow.NoArticle.ToString() + "'"
                    Dim ListCurMatRow() As sMat_MaterielRow = Ds_Datas.Tables("sMat_Materiel").Select(C)

                    If ListCurMatRow.Length = 0 Then
                        ' AddNewRowMat can return Nothing, in which case the source row is
                        ' skipped.
                        AddNewMatRow = AddNewRowMat(FoundRow)
                        If Not IsNothing(AddNewMatRow) Then
                            AddNewMatRow.NoSortie = NewNoSortieRegroup
                            Ds_Datas.sMat_Materiel.AddsMat_MaterielRow(AddNewMatRow)
                        End If
                    Else
                        ListCurMatRow(0).Qte += FoundRow.Qte
                    End If
                Next

            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'importation de la liste de Materiel" & vbCrLf & vbCrLf & ex.Message, "ImportMateriel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the grouping header from the first selected object: its affair, client (0 if empty),
    ''' object and site. Quantity is 1 and the date is now. With no selection, Rows(0) throws and
    ''' the function returns False.
    ''' </summary>
    Private Function SetNewGroupSortie() As Boolean
        Try


            BdsEntete.EndEdit()
            Dim FirstRowGravBand0 As UltraWinGrid.UltraGridRow = GridObjets.Selected.Rows(0)

            Dim NewSortieRow As sMat_EnteteRow = Ds_Datas.sMat_Entete.NewRow, DwgNameLen As Integer
            With NewSortieRow


                ' NewNoSortieRegroup is the shared field that ImportGroupMateriel stamps on every
                ' copied material row.
                NewNoSortieRegroup = GetNewNoSortie()
                .NoSortie = NewNoSortieRegroup
                .NoAffaire = FirstRowGravBand0.Cells("NoAffaire").Text
                .NoClient = ConvertDBNullOrEmpty(Of Integer)(FirstRowGravBand0.Cells("NoClient").Value, 0)

                .Qte = 1
                .Désignation = "Regroupement"
                .RemLstMat = ""
                .RemLstPref = ""
                .Objet = FirstRowGravBand0.Cells("Objet").Text
                .Chantier = FirstRowGravBand0.Cells("Chantier").Text
                .DwgName = ""
                ._Date = Date.Now

            End With

            DwgNameLen = NewSortieRow.DwgName.Length
            Ds_Datas.sMat_Entete.Rows.Add(NewSortieRow)

            ' The binding source moves to the header just added and commits it, so the form then
            ' shows the new exit.
            BdsEntete.MoveLast()
            BdsEntete.EndEdit()
            BdnEscItem.Enabled = True
            Return True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du regroupement" & vbCrLf & vbCrLf & ex.Message, "SetNewGroupSortie", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

#End Region


#Region "Redimentionnement/Saisie du prefabrique/Materiaux"

    ''' <summary>
    ''' The flag marks a real user click, so CheckedValueChanged reacts only then and not when
    ''' Checked is set from code.
    ''' </summary>
    Private Sub CkFmMateriel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkFmMateriel.Click
        FmMaterielCliked = True
    End Sub

    Private Sub CkFmMateriel_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkFmMateriel.CheckedValueChanged

        ' The flag is cleared first so that the next change made from code is ignored.
        If FmMaterielCliked Then
            FmMaterielCliked = False
            SetMajorationMateriel(CkFmMateriel.Checked)
            GridResize(GridMateriel)
            DataChanged = True
        End If

    End Sub


    ''' <summary>
    ''' Does nothing before the form has loaded. It passes the chosen total option and the flag to
    ''' SetColumnTotal, and shows MQte and Majoration only while surcharge is on.
    ''' </summary>
    Private Sub SetMajorationMateriel(ByVal Majoration As Boolean)

        If Not m_FormLoaded Then
            Return
        End If

        With GridMateriel.DisplayLayout

            SetColumnTotal(GridMateriel.DisplayLayout, OptMatTotal.CheckedIndex, Majoration)
            With .Bands(0)
                .Columns("MQte").Hidden = Not Majoration
                .Columns("Majoration").Hidden = Not Majoration
            End With

        End With

    End Sub
    Private Sub CkFmPrefabrication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkFmPrefabrication.Click
        FmPrefabricationCliked = True
    End Sub

    ''' <summary>
    ''' Same click-flag pattern as the material list, applied to the prefabrication grid.
    ''' </summary>
    Private Sub CkFmPrefabrication_CheckedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkFmPrefabrication.CheckedValueChanged

        If FmPrefabricationCliked Then
            FmPrefabricationCliked = False

            SetMajorationPrefabrication(CkFmPrefabrication.Checked)
            GridResize(GridPrefabrication)
            DataChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of SetMajorationMateriel for the prefabrication grid, driven by OptPrefTotal.
    ''' </summary>
    Private Sub SetMajorationPrefabrication(ByVal Majoration As Boolean)

        If Not m_FormLoaded Then
            Return
        End If

        With GridPrefabrication.DisplayLayout

            SetColumnTotal(GridPrefabrication.DisplayLayout, OptPrefTotal.CheckedIndex, Majoration)
            With .Bands(0)
                .Columns("MQte").Hidden = Not Majoration
                .Columns("Majoration").Hidden = Not Majoration
            End With

        End With


    End Sub

#End Region


#Region "Email/Checking"

    Public Function OpenNewEmail(ByVal EmailAddress As String, Optional ByVal Objet As String = "", Optional ByVal TexteMessage As String = "") As Boolean

        OpenNewEmail = True

        Dim aCmd As String = EmailAddress

        If LCase(Microsoft.VisualBasic.Left(aCmd, 7)) <> "mailto:" Then
            aCmd = "mailto:" + aCmd
        End If

        If Objet <> "" Then
            aCmd &= "?subject=" + Objet
        End If

        If TexteMessage <> "" Then
            If Objet = "" Then
                aCmd &= "?"
            Else
                aCmd &= "&"
            End If
            aCmd &= "body=" + TexteMessage
        End If

        Try
            System.Diagnostics.Process.Start(aCmd)
        Catch
            OpenNewEmail = False
        End Try

    End Function

    ''' <summary>
    ''' Returns True, after showing a message, when the text is not empty but lacks "." or "@".
    ''' Empty or acceptable text returns the default False.
    ''' </summary>
    Private Function Emailvalidation(ByVal Text As String) As Boolean
        If Text.Length > 0 Then
            If Text.IndexOf(".") = -1 Or Text.IndexOf("@") = -1 Then
                MessageBox.Show("l'adresse E-mail n'est pas valide !." & Chr(13) & "Exemple : 'nom@exemple.example'", "Erreur de Format", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' One handler serves three options, and the sender's name selects the grid. Checked turns off
    ''' cell merging on the five identifying columns, and unchecked restores Default merging.
    ''' </summary>
    Private Sub OptRColMerge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptRColMerge.CheckedChanged, OptMColMerge.CheckedChanged, OptPColMerge.CheckedChanged

        Dim iSender As UltraWinEditors.UltraCheckEditor = CType(sender, UltraWinEditors.UltraCheckEditor), iGrid As UltraWinGrid.UltraGrid = Nothing
        Select Case iSender.Name
            Case "OptRColMerge"
                iGrid = GridAcReference
            Case "OptMColMerge"
                iGrid = GridMateriel
            Case "OptPColMerge"
                iGrid = GridPrefabrication
        End Select

        With iGrid.DisplayLayout.Bands(0)
            If iSender.Checked Then
                .Columns("Tarif").MergedCellStyle = UltraWinGrid.MergedCellStyle.Never
                .Columns("NoTarifCAN").MergedCellStyle = UltraWinGrid.MergedCellStyle.Never
                .Columns("NoCAN").MergedCellStyle = UltraWinGrid.MergedCellStyle.Never
                .Columns("NoArticle").MergedCellStyle = UltraWinGrid.MergedCellStyle.Never
                .Columns("Désignation").MergedCellStyle = UltraWinGrid.MergedCellStyle.Never
            Else
                .Columns("Tarif").MergedCellStyle = UltraWinGrid.MergedCellStyle.Default
                .Columns("NoTarifCAN").MergedCellStyle = UltraWinGrid.MergedCellStyle.Default
                .Columns("NoCAN").MergedCellStyle = UltraWinGrid.MergedCellStyle.Default
                .Columns("NoArticle").MergedCellStyle = UltraWinGrid.MergedCellStyle.Default
                .Columns("Désignation").MergedCellStyle = UltraWinGrid.MergedCellStyle.Default
            End If
        End With

    End Sub

#End Region

End Class

#Region "Class Info Bulle"
''' <summary>
''' Supplies tooltip text by cell column key (URL, Email) or by editor button key. Any other element
''' keeps the default text. The method changes and returns the ToolTipInfo it is given.
''' </summary>
Class sMaterielLtToolTipProvider
    Implements Infragistics.Win.IToolTipItem

    Function GetToolTipInfo(ByVal mousePosition As System.Drawing.Point, ByVal element As Infragistics.Win.UIElement, ByVal previousToolTipElement As Infragistics.Win.UIElement, ByVal toolTipInfoDefault As Infragistics.Win.ToolTipInfo) As Infragistics.Win.ToolTipInfo Implements Infragistics.Win.IToolTipItem.GetToolTipInfo

        ' The untyped context is checked first, and the typed GetContext then fetches the cell or
        ' button itself.
        If TypeOf element.GetContext() Is Infragistics.Win.UltraWinGrid.UltraGridCell Then
            Dim aCell As Infragistics.Win.UltraWinGrid.UltraGridCell
            aCell = CType(element.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridCell)), Infragistics.Win.UltraWinGrid.UltraGridCell)
            If Not aCell Is Nothing Then

                Select Case aCell.Column.Key
                    Case "URL"
                        toolTipInfoDefault.ToolTipText = "Clickez ici pour ouvrir le Lien..."

                    Case "Email"
                        toolTipInfoDefault.ToolTipText = "Clickez ici pour créer un nouveau Message..."

                End Select
            End If

        ElseIf TypeOf element.GetContext() Is Infragistics.Win.UltraWinEditors.EditorButton Then
            Dim aButton As Infragistics.Win.UltraWinEditors.EditorButton
            aButton = CType(element.GetContext(GetType(Infragistics.Win.UltraWinEditors.EditorButton)), Infragistics.Win.UltraWinEditors.EditorButton)
            If Not aButton Is Nothing Then

                Select Case aButton.Key
                    Case "OpenClients"
                        toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour ouvrir le fichier Clients..."

                    Case "OpenCatalogue"
                        toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour ouvrir le fichier Catalogue..."

                    Case "ListTarif"
                        toolTipInfoDefault.ToolTipText = "Pressez sur le bouton pour définir le tarif par défaut de cet Article..."
                End Select
            End If
        End If

        Return toolTipInfoDefault

    End Function
End Class

#End Region
