' Builds new reference rows from the articles selected in the catalogue grid, and drives the
' client and tariff combos of the form. AddNewArticlesReference walks the rows selected in
' GridCatalogue. For each one, GetNewArticleRef builds an sMat_Reference row for m_CurNoSortie
' from m_ArticleTexteRow and m_ArticlePrixRows, and the caller adds that row to Ds_Datas. Picking
' a client in CbAdresse fills ChpObjet, but only once m_FormLoaded is set. Picking a tariff in
' CbDefTarif raises LoadCatalogue if that tariff is not yet loaded, then moves BdsTarif onto it.
' m_DefTarif is the shared state here: SetBdsTarif writes it, and CbDefTarif_RowSelected and
' SetDefTarif read it. Because of Option Compare Text, every string = and <> in this file ignores
' case, tariff codes included.
Option Compare Text


Imports TelreNex
Imports TelreNex.DsCatalogue
Imports MelviBex

Imports ObnoTia
Imports CalriBexInfragisticsShared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip
Imports System.Drawing

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

    '//Var pour la detection de la fin du formulaire, pour evenement CbTarif_RowSelected 

    '//Var Locale pour le No de Sortie 

    '//Var Local pour le nom de la base pour creer le grid "Articles_A"

    '//Var Local Tarif par defaut

    ' get/set Variable de Sauvegarde de la selection dans le Combo (CbDefTarif.RowSelected)

    '  Catalogue Row Local

#Region "Méthodes"

    Private Function ExistPrefabrication(ByVal NoSortie As String, ByVal Tarif As String, ByVal NoArticle As String, ByVal NoTroncon As Integer) As Boolean
        'Vérifie la présence d'au moins un Article dans la Prefabrication.
        'Evite la supression de l'article s'il a déjà été prefabriqué, mais necessite d'avoir recalculer les stocks c'est a dire presser le bouton d'envoie des données vers la banque de données. 

        Dim Expression As String = "NoSortie ='" & NoSortie & "' And Tarif ='" & Tarif & "' And NoArticle ='" & NoArticle & "' And NoTroncon =" & NoTroncon.ToString

        ExistPrefabrication = False
        Dim o As Object
        ' DataTable.Compute returns DBNull when no row matches the filter, or when all matching
        ' rows have a null Index. So the result is True only if at least one matching
        ' prefabrication row has a value in Index. The four keys are placed directly inside the
        ' filter text, NoTroncon as a number and the other three in quotes.
        o = Me.Ds_Datas.sMat_Prefabrication.Compute("Sum([Index])", Expression)
        If Not o Is Nothing Then
            If Not o Is DBNull.Value Then
                ExistPrefabrication = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns a new sMat_Reference row that is not yet attached to the table, or Nothing. Nothing
    ''' comes back when GridCatalogue has no selection, when m_ArticleTexteRow is Nothing after
    ''' GetNoArticle returns, or when an exception is caught. The caller must add the returned row
    ''' to Ds_Datas.sMat_Reference itself.
    ''' </summary>
    Private Function GetNewArticleRef(ByVal Tarif As String, ByVal NoArticle As String, ByVal NoTroncon As Integer) As DsDatas.sMat_ReferenceRow

        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow

        ' Setting Nothing first means every early exit and the Catch branch return Nothing.
        GetNewArticleRef = Nothing
        If GridCatalogue.Selected.Rows.Count > 0 Then
            Row = GridCatalogue.Selected.Rows(0)
            Try
                ' The fields below are read from m_ArticleTexteRow and m_ArticlePrixRows as they
                ' stand once GetNoArticle(Tarif, NoArticle) has run.
                GetNoArticle(Tarif, NoArticle)
                If Not Me.m_ArticleTexteRow Is Nothing Then
                    Dim aReferencerow As DsDatas.sMat_ReferenceRow = Me.Ds_Datas.sMat_Reference.NewRow
                    With aReferencerow
                        .NoSortie = Me.m_CurNoSortie
                        .Tarif = Tarif
                        .NoArticle = NoArticle
                        ' The index comes from GetNewRefIndex for the current exit number, so rows
                        ' added in the same loop each ask for their own index.
                        .Index = GetNewRefIndex(m_CurNoSortie)
                        ' The CAN fields pass 0 as the fallback value to ConvertDBNullOrEmpty.
                        .NoTarifCAN = CsStringConverter.ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = CsStringConverter.ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)

                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        .NoTarifCAN = CsStringConverter.ConvertDBNullOrEmpty(Of Short)(m_ArticleTexteRow("TarifCAN"), 0)
                        .NoCAN = CsStringConverter.ConvertDBNullOrEmpty(Of Single)(m_ArticleTexteRow("NoCAN"), 0)

                        ' A new reference starts with quantity 1 and PrixTotal 0, whatever the
                        ' prices below.
                        .Qte = 1
                        .Désignation = m_ArticleTexteRow("Désignation").ToString
                        .Unité = m_ArticleTexteRow("Unité").ToString
                        .NoTroncon = NoTroncon

                        ' Only the first price row is used. If there is no price row, EDV,
                        ' Dimension and the price columns keep the defaults the new row was
                        ' created with.
                        If Not Me.m_ArticlePrixRows Is Nothing Then
                            If Me.m_ArticlePrixRows.Length > 0 Then
                                .EDV = Me.m_ArticlePrixRows(0).EDV
                                .Dimension = Me.m_ArticlePrixRows(0).Dimension
                                .PrixNet = Me.m_ArticlePrixRows(0).PrixNet
                                .PrixBrut = Me.m_ArticlePrixRows(0).PrixBrut
                                .PrixPrefab = Me.m_ArticlePrixRows(0).PrixPrefab
                                .PrixTotal = 0
                            End If
                        End If
                    End With
                    GetNewArticleRef = aReferencerow
                End If
            Catch ex As System.Exception
                MessageBox.Show("Erreur lors d'un Nouvel Article !." & vbCrLf & ex.Message, "AddingNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Function
    ''' <summary>
    ''' Turns every row selected in GridCatalogue into a reference row with NoTroncon 0 and adds it
    ''' to sMat_Reference. It then shows the Reference tab, reports the count in the status bar, and
    ''' commits the active row of GridAcReference.
    ''' </summary>
    Private Sub AddNewArticlesReference()

        Dim iCount As Integer
        Dim Rows As Infragistics.Win.UltraWinGrid.RowEnumerator
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow
        Dim aReferencerow As DsDatas.sMat_ReferenceRow

        ' List-change events of BdsEntete stay off while rows are added. The Finally block
        ' refreshes its CurrencyManager and turns the events back on, even after an error.
        Me.BdsEntete.RaiseListChangedEvents = False
        Try

            If Me.GridCatalogue.Selected.Rows.Count > 0 Then

                Rows = GridCatalogue.Selected.Rows.GetEnumerator
                While Rows.MoveNext
                    Row = Rows.Current
                    aReferencerow = GetNewArticleRef(Row.Cells("Tarif").Text, Row.Cells("NoArticle").Text, 0)


                    ' Rows for which GetNewArticleRef returns Nothing are skipped and not counted.
                    ' For example, three selected rows with one failure give "2 Article(s)
                    ' ajouté(s)".
                    If Not aReferencerow Is Nothing Then

                        ' If an exception stops the loop, the rows added before it stay in the
                        ' table, and the tab switch and status message are skipped.
                        Me.Ds_Datas.sMat_Reference.Rows.Add(aReferencerow)

                        '//Init Variable pour l'index uniquement s'il y a change dans le tableau
                        Me.DataChanged = True

                        iCount += 1

                    End If

                End While
                Me.Tab.Tabs("Reference").Selected = True
                Me.StatusBar.Panels.Item("Status").Text = iCount.ToString & " Article(s) ajouté(s) à la liste Référence..."

                Me.GridAcReference.PerformAction(UltraGridAction.CommitRow)
            End If

        Catch ex As System.Exception
            MessageBox.Show("Erreur c'est produite lors de l'ajout d'Articles !." & vbCrLf & ex.Message, "AddNewArticlesReference", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.BdsEntete.CurrencyManager.Refresh()
            Me.BdsEntete.RaiseListChangedEvents = True
        End Try

    End Sub
#End Region


#Region "EvenementGrid"

#Region "cbAdresse"

    ''' <summary>
    ''' Handles the button click for both CbAdresse and CbAffaire. Only CbAdresse does anything: it
    ''' opens the Clients tab. Cb.Name is compared without regard to case, and any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub cbAdresse_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbAdresse.EditorButtonClick, CbAffaire.EditorButtonClick
        'Capture le click de la loupe 
        Try
            Dim Cb As Infragistics.Win.UltraWinGrid.UltraCombo = sender

            Select Case Cb.Name
                Case "CbAffaire"

                Case "CbAdresse"
                    Me.Tab.Tabs("Clients").Selected = True
            End Select
        Catch ex As System.Exception
        End Try

    End Sub


    ''' <summary>
    ''' Shows only the computed NomPrenom column, which is also the DisplayMember. The other columns
    ''' are hidden but still get captions, widths and filter settings.
    ''' </summary>
    Private Sub CbAdresse_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbAdresse.InitializeLayout

        '>Layout de la Band Client :
        Dim ban As UltraGridBand

        ban = e.Layout.Bands(0)
        With ban
            .ColHeaderLines = 1
        End With
        ban.Columns("NomPrenom").Hidden = False
        ban.Columns("NomPrenom").Header.Caption = "Nom & Prenom"
        ban.Columns("NomPrenom").Width = 150
        ' MinWidth keeps the NomPrenom column at least 300 wide.
        ban.Columns("NomPrenom").MinWidth = 300
        ban = Nothing

        Me.CbAdresse.DisplayMember = ("NomPrenom")


        Dim iColumn As UltraGridColumn
        ' This first pass hides every column other than NomPrenom, whether or not it is named in
        ' the block below.
        For Each iColumn In e.Layout.Bands(0).Columns

            'Cacher les colones autre que "NomPrenom"
            If iColumn.Key <> "NomPrenom" Then
                iColumn.Hidden = True
            End If
        Next

        '//Parametre des Colones
        Try
            ' Columns(key) throws if the data source has no column of that name. The Catch then
            ' shows the error, and all later settings in this Try are skipped, SetGridAppearance
            ' included.
            With e.Layout.Bands(0).Columns("NoClient")
                .Hidden = True
                .Header.Caption = "No Client"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
            End With

            With e.Layout.Bands(0).Columns("EntryID")
                .Hidden = True
                .Header.Caption = "EntryID"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
                .Width = 75
            End With

            With e.Layout.Bands(0).Columns("Entête")
                .Hidden = True
                .Header.Caption = "Entête"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .Width = 150
            End With

            With e.Layout.Bands(0).Columns("Nom")
                .Hidden = True
                .Header.Caption = "Nom"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns("Prenom")
                .Hidden = True
                .Header.Caption = "Prénom"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns("Adresse")
                .Hidden = True
                .Header.Caption = "Adresse"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 150
            End With

            With e.Layout.Bands(0).Columns("Adresse1")
                .Hidden = True
                .Header.Caption = "Adresse1"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 150
            End With

            With e.Layout.Bands(0).Columns("Adresse2")
                .Hidden = True
                .Header.Caption = "Adresse2"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 150
            End With

            With e.Layout.Bands(0).Columns("CodePostal")
                .Hidden = True
                .Header.Caption = "Code Postal"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("Ville")
                .Hidden = True
                .Header.Caption = "Ville"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 100
            End With

            With e.Layout.Bands(0).Columns("Canton")
                .Hidden = True
                .Header.Caption = "Canton"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("Pays")
                .Hidden = True
                .Header.Caption = "Pays"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("Catégorie")
                .Hidden = True
                .Header.Caption = "Catégorie"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
            End With

            With e.Layout.Bands(0).Columns("Commentaires")
                .Hidden = True
                .Header.Caption = "Commentaires"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("DateSaisie")
                .Hidden = True
                .Header.Caption = "DateSaisie"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("DateModification")
                .Hidden = True
                .Header.Caption = "DateModification"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 50
            End With

            With e.Layout.Bands(0).Columns("Indice")
                .Hidden = True
                .Header.Caption = "Indice"
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
                .Width = 75
            End With


            With e.Layout.Bands(0)
                .Header.Caption = "Liste Clients"
                .HeaderVisible = True
            End With

            Call CsApparence.SetGridAppearance(e.Layout, 0, False)

        Catch ex As System.Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste Client" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds NomPrenom for each row as Nom, a space, then Prenom. For example, Nom "A" and Prenom
    ''' "B" give "A B", and two empty cells give a single space.
    ''' </summary>
    Private Sub cbAdresse_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles CbAdresse.InitializeRow
        With e.Row
            .Cells("NomPrenom").Value = .Cells("Nom").Text & " " & .Cells("Prenom").Text
        End With
    End Sub

    ''' <summary>
    ''' Selections raised before m_FormLoaded is set leave ChpObjet untouched. A double click,
    ''' handled below, fills it without that check.
    ''' </summary>
    Private Sub cbAdresse_RowSelected(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CbAdresse.RowSelected
        If Me.m_FormLoaded Then SetObjet(e.Row())
    End Sub

    Private Sub cbAdresse_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbAdresse.DoubleClick
        If Not Me.CbAdresse.SelectedRow Is Nothing Then SetObjet(Me.CbAdresse.SelectedRow())
    End Sub

#Region "Méthodes"
    ''' <summary>
    ''' Fills ChpObjet with one line each for name, profession and address, then postal code with
    ''' town. Nothing changes when iRow is Nothing.
    ''' </summary>
    Private Sub SetObjet(ByVal iRow As UltraGridRow)

        'Recup les donnée selectionner dans le Grid pour completer Objet 

        Dim Objet As String = String.Empty
        If Not iRow Is Nothing Then
            With iRow
                ' If Nom and Prenom are both empty, Objet stays empty and the next appended line
                ' starts with a line break. For example, Adresse "R" with postal code "1000" and
                ' town "V" gives a break, "R", a break, then "1000 V".
                If .Cells("Nom").Text <> "" Or .Cells("Prenom").Text <> "" Then
                    Objet = .Cells("Nom").Text & " " & .Cells("Prenom").Text
                End If
                If .Cells("Profession").Text <> "" Then
                    Objet = Objet & vbCrLf & .Cells("Profession").Text
                End If
                If .Cells("Adresse").Text <> "" Then
                    Objet = Objet & vbCrLf & .Cells("Adresse").Text
                End If
                ' The postal code and town line is always appended, so ChpObjet ends with at least
                ' " " even for an empty row.
                Objet = Objet & vbCrLf & .Cells("CodePostal").Text & " " & .Cells("Ville").Text
            End With
            Me.ChpObjet.Text = Objet

        End If

    End Sub
#End Region

#End Region


#Region "cbDefTarif"
    '| --------------------------------------------------------
    '|
    '| EVENEMENT GRID LISTE CATALOGUE 
    '|
    '| --------------------------------------------------------

    Private Sub cbDefTarif_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles CbDefTarif.InitializeLayout, CbTarif.InitializeLayout
        ' Shared by CbDefTarif and CbTarif. The scroll and autofit values are set after
        ' SetGridAppearance, so they win if it sets the same properties. DisplayMember is set on
        ' CbDefTarif whichever combo raised the event.
        Call CsApparence.SetGridAppearance(e.Layout, 0, False)
        '//Parametre des Grid
        With e.Layout
            .ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            .ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
            .AutoFitStyle = AutoFitStyle.ExtendLastColumn

        End With

        '//Parametre des Colones
        Me.CbDefTarif.DisplayMember = "Tarif"
        ' There is no Try here, so a missing column throws out of the layout event.
        With e.Layout.Bands(0).Columns("Tarif")
            .Header.Caption = "Tarif"
            .Hidden = False
            .Width = 150
        End With

        With e.Layout.Bands(0).Columns("Information")
            .Header.Caption = "Information"
            .Hidden = False
            .Width = 200
        End With

        With e.Layout.Bands(0).Columns("DataBaseName")
            .Header.Caption = "DataBaseName"
            .Hidden = True
            .Width = 200
        End With


        With e.Layout.Bands(0).Columns("NoTarif")
            .Header.Caption = "NoTarif"
            .Hidden = True
            .Width = 100
        End With

        With e.Layout.Bands(0).Columns("URL")
            .Header.Caption = "URL"
            .Hidden = True
            .Width = 100
        End With

        With e.Layout.Bands(0).Columns("IdList")
            .Header.Caption = "IdList"
            .Hidden = True
            .Width = 50
        End With

        With e.Layout.Bands(0).Columns("IdYear")
            .Header.Caption = "IdYear"
            .Hidden = True
            .Width = 50
        End With

        With e.Layout.Bands(0).Columns("Loaded")
            .Header.Caption = "Chargé"
            .Hidden = False
            .Width = 50
        End With

    End Sub

    Private Sub cbDefTarif_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles CbDefTarif.EditorButtonClick

    End Sub

    '//AFFICHER CONTEXT HELP SUR UN GRID 

    Private Sub CbDefTarif_MouseEnterElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbDefTarif.MouseEnterElement
        '//Control qui initient le tooltip
        If TypeOf e.Element Is UltraWinEditors.EditorButtonUIElement Then
            ' A tooltip item is set only on the combo's editor button, and MouseLeaveElement
            ' removes it again.
            e.Element.ToolTipItem = New sMaterielLtToolTipProvider
        End If

    End Sub

    Private Sub CbDefTarif_MouseLeaveElement(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs) Handles CbDefTarif.MouseLeaveElement
        If TypeOf e.Element Is UltraWinEditors.EditorButtonUIElement Then
            ' Only a tooltip item of this type is cleared, so tooltip items set elsewhere are
            ' kept.
            If TypeOf e.Element.ToolTipItem Is sMaterielLtToolTipProvider Then
                e.Element.ToolTipItem = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both tariff combos; MouseLeave clears the same panel.
    ''' </summary>
    Private Sub CbDefTarif_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDefTarif.MouseHover, CbTarif.MouseHover
        StatusBar.Panels("Status").Text = "Sélectionnez un Tarif"
    End Sub

    Private Sub CbDefTarif_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDefTarif.MouseLeave, CbTarif.MouseLeave
        StatusBar.Panels("Status").Text = ""
    End Sub

    ''' <summary>
    ''' Keeps the chosen row in CbDefTarifRowSelected. When that tariff differs from m_DefTarif, the
    ''' handler loads its catalogue if needed and makes it the current BdsTarif entry. It then takes
    ''' the DataBaseName of the chosen row, resets the status and progress panels, and turns the
    ''' combo's events back on.
    ''' </summary>
    Private Sub CbDefTarif_RowSelected(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) Handles CbDefTarif.RowSelected
        Console.WriteLine("CbDefTarif_RowSelected")
        Me.CbDefTarifRowSelected = e.Row
        If Not CbDefTarifRowSelected Is Nothing Then
            Dim Tarif As String = Me.CbDefTarifRowSelected.Cells("Tarif").Value.ToString
            ' Loaded tells whether this tariff's catalogue is already in memory. Only an unloaded
            ' tariff triggers LoadCatalogue.
            Dim TarifLoaded As Boolean = Me.CbDefTarifRowSelected.Cells("Loaded").Value

            ' The comparison ignores case, so "abc" after "ABC" does not count as a change.
            If Me.m_DefTarif <> Tarif Then
                Try
                    If TarifLoaded = False Then

                        'Envoyer des mesages pendant le chargement
                        Me.StatusBar.Panels.Item("Status").Text = "Charge le Tarif " & Tarif & " ..."
                        ' The status bar is refreshed by hand so the message is painted before the
                        ' load starts.
                        Me.StatusBar.Refresh()
                        ' All combo events are turned off before the dropdown is closed and the
                        ' catalogue is loaded, so this handler is not called again during the
                        ' load. They are turned back on at the end of the method, on both the
                        ' success and the error path.
                        Me.CbDefTarif.EventManager.AllEventsEnabled = False
                        Me.CbDefTarif.PerformAction(UltraWinGrid.UltraComboAction.CloseDropdown)
                        RaiseEvent LoadCatalogue(Me, New ObnoTia.LoadCatalogueEndEventArgs(Tarif))

                        Me.StatusBar.Panels.Item("Status").Text = "Tarif " & Tarif & " Chargé..."

                        Me.StatusBar.Refresh()

                    End If
                    ' SetBdsTarif runs before the Value assignment. When the tariff is found in
                    ' BdsTarif, m_DefTarif already equals it, so a RowSelected raised by the
                    ' assignment skips the load.
                    SetBdsTarif(Tarif)
                    CbDefTarif.Value = Tarif
                Catch ex As System.Exception
                    MessageBox.Show("Erreur lors du changement d'un Catalogue !." & vbCrLf & ex.Message, "Liste Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If
        End If
        If Not Me.CbDefTarifRowSelected Is Nothing Then
            ' m_BaseName is updated from the chosen row even when the tariff did not change or the
            ' load failed.
            m_BaseName = Me.CbDefTarifRowSelected.Cells("DataBaseName").Value.ToString
        End If
        Me.StatusBar.Panels.Item("Status").Text = ""
        Me.StatusBar.Panels.Item("ProgressBar").ProgressBarInfo.Value = 0
        Me.CbDefTarif.EventManager.AllEventsEnabled = True
        ' DoEvents handles the messages that piled up during the load before the handler returns.
        Application.DoEvents()

    End Sub

#Region "Méthodes"

    ''' <summary>
    ''' Scans BdsTarif for the first entry whose Tarif matches, ignoring case, and moves Position to
    ''' it. m_DefTarif is updated only on a match, so an unknown tariff leaves both unchanged.
    ''' </summary>
    Private Sub SetBdsTarif(ByVal Tarif As String)

        'Select the ROW of the selected Tariff !!!
        Dim MyLine As DataRowView
        If Me.BdsTarif.Count > 0 Then
            For Each MyLine In Me.BdsTarif.List

                If Tarif = MyLine("Tarif").ToString Then
                    ' If several entries match, each match moves Position again, so the last one
                    ' wins.
                    Me.BdsTarif.Position = Me.BdsTarif.List.IndexOf(MyLine)
                    Me.m_DefTarif = Tarif

                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Writes the Loaded flag of each catalogue to the console. It then selects the CbDefTarif row
    ''' whose Tarif equals m_DefTarif, falling back to the first row when m_DefTarif is empty or
    ''' matches no row.
    ''' </summary>
    Private Sub SetDefTarif()

        Dim DefTarifRow As DsCatalogue.TblListCatalogueRow
        If Me.Ds_Catalogue.TblListCatalogue.Count > 0 Then

            For Each DefTarifRow In Me.Ds_Catalogue.TblListCatalogue
                Dim TarifLoaded As Boolean = DefTarifRow.Loaded


                Console.WriteLine("Tarif " & DefTarifRow.Tarif.ToString & " chargé : " & DefTarifRow.Loaded.ToString)
            Next

        End If

        If Not Me.CbDefTarif.Rows Is Nothing Then
            Dim isDefTarifLoaded As Boolean
            If Me.m_DefTarif <> String.Empty Then
                For Each Row As Infragistics.Win.UltraWinGrid.UltraGridRow In Me.CbDefTarif.Rows
                    ' Matching ignores case. For example, with rows "A", "B" and "C", an
                    ' m_DefTarif of "b" selects "B", and "Z" selects "A" through the fallback
                    ' below.
                    If Row.Cells("Tarif").Value.ToString = Me.m_DefTarif Then
                        Row.Selected = True
                        isDefTarifLoaded = True
                    End If
                Next
            End If

            ' isDefTarifLoaded is only set when a matching row was selected. The Rows.Count check
            ' keeps Rows(0) from being read on an empty combo.
            If Me.CbDefTarif.Rows.Count > 0 And Not isDefTarifLoaded Then
                Me.CbDefTarif.Rows(0).Selected = True

            End If

        End If


    End Sub

#End Region
#End Region


#End Region


End Class
