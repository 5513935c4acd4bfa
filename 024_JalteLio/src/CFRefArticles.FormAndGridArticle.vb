#Region " Imports "

Imports TelreNex.CsDatas.DSPinsert
Imports CalriBexInfragisticsShared
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Collections.Generic
Imports TelreNex.CsDatas
Imports TelreNex
Imports MelviBex.CsStructure
Imports MelviBex.CsStructure.TLang
Imports MelviBex


#End Region

Partial Public Class CFRefArticles
    Inherits System.Windows.Forms.Form

#Region " Interface "


#End Region

#Region " Declarations "

    Private WithEvents ObjCatalogueServer As CsCatalogueOleDbServer
#End Region


#Region " Implementations "


    Public Property FilterRow() As Boolean
        Get
            Return Me.m_FilterRow
        End Get
        Set(ByVal Value As Boolean)
            Me.m_FilterRow = Value
            If Value = True Then
                ' Value.ToString gives "True", so the filter keeps only rows whose Selected column
                ' is True. Setting False clears the filter and shows all rows, not just the
                ' unselected ones.
                Me.BdsListInsert.Filter = "Selected=" & Value.ToString
            Else
                Me.BdsListInsert.Filter = String.Empty
            End If
        End Set
    End Property
    Public Property FormShowMode() As MelviBex.frmShowMode
        Get
            Return Me.m_FormShowMode
        End Get
        Set(ByVal Value As MelviBex.frmShowMode)
            Me.m_FormShowMode = Value
        End Set
    End Property
    Public Property Tarif() As String
        Get
            Return Me.m_DefTarif
        End Get
        Set(ByVal Value As String)
            Me.m_DefTarif = Value
        End Set
    End Property
    Public Property DataSet_Datas() As System.Data.DataSet
        Get
            Return Me.Ds_Pinsert
        End Get
        Set(ByVal Value As System.Data.DataSet)
            ' The passed DataSet is not stored. LoadDatas works from it and only its Boolean
            ' result is kept, while the getter still returns Ds_Pinsert.
            Me.m_DataLoaded = Me.LoadDatas(Value)
        End Set
    End Property
    Public Property DataSet_Catalogue() As System.Data.DataSet
        Get
            Return Me.Ds_Catalogue
        End Get
        Set(ByVal Value As System.Data.DataSet)
            ' Merge adds to what Ds_Catalogue already holds, so each assignment accumulates rows
            ' instead of replacing them.
            Me.Ds_Catalogue.Merge(Value)
            ' Sorted once the tariffs are there (a related list of an empty tariff list takes no sort).
            Me.BdsTarifToTexte.Sort = "NoArticle"
        End Set
    End Property

    ''' <summary>
    ''' Called only from FormClosing when the changes are kept. Cancel, Abort and Retry leave the
    ''' stored size, tariff and catalogue option unchanged.
    ''' </summary>
    Private Sub SetRegValues()
        ' On enregistre la taille de la fenêtre et le Tarif par défaut dans la base de registre
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Width", Me.Width, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "DefTarif", m_DefTarif, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "StayInCatalogue", Me.CkStayInCatalogue.Checked, False)
    End Sub

    Private Sub GetRegValues()
        'On recupere la taille de la fenêtre et le Tarif par défaut dans la base de registre
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Height", 500, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "Width", 900, False)
        m_DefTarif = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "DefTarif", "SELREVEL", False)
        ' InitializeLayout copies m_DefTarif into this default when the layout is built. If the
        ' layout already exists, the column keeps the earlier value unless it is set again here.
        Me.GridArticle.DisplayLayout.Bands(0).Columns.Item("Tarif").DefaultCellValue = m_DefTarif
        Me.CkStayInCatalogue.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_REFERENCE, "StayInCatalogue", False)
    End Sub

#End Region

#Region " Events subs "
    ''' <summary>
    ''' Nothing here sets e.Cancel, so every branch lets the form close. The branches only decide
    ''' whether settings and data are saved. Saving happens only for OK under None or UserClosing,
    ''' and for None under UserClosing. Every other reason closes without saving.
    ''' </summary>
    Private Sub CFRefArticles_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' -- le formulaire est en cours de fermeture
        Select Case e.CloseReason
            Case Windows.Forms.CloseReason.None
                '-- L'événement n'a pas d'information sur la raison de fermeture
                '-- mais vérifie s'il s'agit de la fermeture de la fenêtre avec un bouton
                '-- Compare la réponse utilisateur pour savoir si le user veux sauver les données 
                Select Case Me.DialogResult
                    Case Windows.Forms.DialogResult.None
                        '-- La propriété DialogResult n'est pas initialisé le formulaire
                        '-- A été fermé par d'un mode automatique quelquonc
                        '-- Pas de sauvegarde (comme décidre par la programmation de la boite de dialog)
                    Case Windows.Forms.DialogResult.OK
                        ' Sauve Modification
                        Me.SetRegValues()
                        ' Registry values are written before DataModified, so the size and tariff
                        ' are stored even if DataModified fails.
                        Me.DataModified()
                    Case Windows.Forms.DialogResult.Cancel
                        '-- Pas de sauvegarde (comme décidre par la programmation de la boite de dialog)
                    Case Windows.Forms.DialogResult.Abort
                        '-- Pas de sauvegarde (comme décidre par la programmation de la boite de dialog)
                    Case Windows.Forms.DialogResult.Retry
                        '-- Pas de sauvegarde (comme décidre par la programmation de la boite de dialog)
                    Case Else
                        ' (Autre)
                End Select
            Case Windows.Forms.CloseReason.WindowsShutDown
                '-- L'utilisateur se délogue avant de terminer le programme
            Case Windows.Forms.CloseReason.UserClosing
                '-- L'utilisateur ferme le formulaire par le button ou le contrôle de menu système
                '-- mais vérifie s'il s'agit de la fermeture de la fenêtre avec un bouton
                '-- Compare la réponse utilisateur pour savoir si le user veux sauver les données 
                Select Case Me.DialogResult
                    Case Windows.Forms.DialogResult.None
                        '-- La propriété DialogResult n'est pas initialisé le formulaire
                        '-- A été fermé par d'un mode automatique quelquonc
                        '-- Dans ce cas ci, saver les données quand meme
                        '-- Ils on fermé par le contrôle de menu système
                        '-- Sauve les données
                        Me.SetRegValues()
                        ' A close from the title bar or system menu leaves DialogResult at None.
                        ' It is treated like OK here.
                        Me.DataModified()
                    Case Windows.Forms.DialogResult.OK
                        ' -- Sauve donnèes
                        Me.SetRegValues()
                        Me.DataModified()
                    Case Windows.Forms.DialogResult.Cancel
                        ' -- Pas de sauvegarde
                        Exit Sub
                    Case Windows.Forms.DialogResult.Abort
                        ' -- Pas de sauvegarde
                        Exit Sub
                    Case Windows.Forms.DialogResult.Retry
                        ' -- Pas de sauvegarde
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select
            Case Windows.Forms.CloseReason.MdiFormClosing
                Exit Sub
                '-- Lance l'événement en raison de la fermeture de la form parent (MDI) 
            Case Windows.Forms.CloseReason.TaskManagerClosing
                Exit Sub
                '-- Lance l'événement en raison de la fermeture de Task Manager
            Case Windows.Forms.CloseReason.ApplicationExitCall
                Exit Sub
                '-- Lance l'événement en raison de l'exécution de la méthode Application.Exit  
            Case Windows.Forms.CloseReason.FormOwnerClosing
                Exit Sub
                '-- Lance l'événement en raison de la fermeture de la form propriétaire
        End Select
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Gestion des références de Symboles"

        ' Change the Language
        CsGridRessources.SetResourceFrench()

        uToolTip = New ToolTipGridSym(Me.GridArticle, Me.UltraToolTipManager1)
        With uToolTip
            .EnabledGrid = True
            .EnabledHeader = True
            .EnabledRow = True
            .EnabledCell = True
        End With

        'On recupere la taille de la fenêtre et le Tarif par défaut dans la base de registre
        Me.GetRegValues()

        '-- Initialise le StatusBar
        Me.StatusBar.Panels("Status").Text = ""
        Me.StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        '-- Le formulaire est loaded
        Me.m_FormLoaded = True

    End Sub

    Private Sub CFRefArticles_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Me.GridResize()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Me.TabMain.Enabled = True
            Me.DataChanged = False
            ' The first row is selected only when nothing is selected yet, so a selection made
            ' before the form was shown is kept.
            If Me.GridFilesList.Rows.Count > 0 Then
                If Me.GridFilesList.Selected.Rows.Count = 0 Then
                    Me.GridFilesList.Rows(0).Selected = True
                End If
            End If
            ' Skipped when the tariff drop-down has no rows.
            If Me.CbDefTarif.Rows.Count > 0 Then SetDefTarif()

            Me.GridResize()

            '-- Initialise le StatusBar
            Me.StatusBar.Panels("Status").Text = "Sélectionnez dans la liste de symbole, et éditer la liste des Articles..."
            ' Lets the status text paint before any further handlers run.
            System.Windows.Forms.Application.DoEvents()

        Catch ex As Exception
            ' Any failure above gives this one message, without the exception text. The form stays
            ' open with whatever steps had completed.
            System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de l'initialisation de CFRefArticles !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the last activated cell found in the row. Returns Nothing when the row is Nothing or
    ''' no cell is activated.
    ''' </summary>
    Private Function GetActiveCell(ByVal ActiveRow As Infragistics.Win.UltraWinGrid.UltraGridRow) As Infragistics.Win.UltraWinGrid.UltraGridCell
        Dim TmpCell As Infragistics.Win.UltraWinGrid.UltraGridCell = Nothing, enumCell As Infragistics.Win.UltraWinGrid.CellEnumerator
        If ActiveRow IsNot Nothing Then
            enumCell = ActiveRow.Cells.GetEnumerator
            While enumCell.MoveNext
                If enumCell.Current.Activated Then
                    TmpCell = enumCell.Current
                End If
            End While
        End If
        Return TmpCell
    End Function

    Private Sub GridArticle_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridArticle.AfterSelectChange

    End Sub

    Private Sub GridArticle_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticle.Enter
        '-- Initialise le StatusBar

        Me.StatusBar.Panels("Status").Text = "Sélectionnez dans la liste de symbole, et éditer la liste des Articles..."

    End Sub

    Private Sub GridArticle_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridArticle.InitializeLayout
        Dim TmpColumn As Infragistics.Win.UltraWinGrid.UltraGridColumn

        ' Each column is looked up by name. If one is missing, the lookup throws, the remaining
        ' columns and the Override block are not set up, and the message box appears.
        Try
            Me.GridArticle.Text = "Liste des Références de symbole"
            TmpColumn = e.Layout.Bands(0).Columns("FolderPath")
            With TmpColumn
                .Hidden = True
                .Header.Caption = "FolderPath"
                .CellClickAction = CellClickAction.RowSelect
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
                .DefaultCellValue = ""
            End With

            TmpColumn = e.Layout.Bands(0).Columns("DwgName")
            With TmpColumn
                .Hidden = True
                .Header.Caption = "DwgName"
                .CellClickAction = CellClickAction.RowSelect
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
                .DefaultCellValue = ""
            End With

            TmpColumn = e.Layout.Bands(0).Columns("Tarif")
            With TmpColumn
                .Hidden = False
                .Header.Caption = "Tarif"
                ' The grid uses CbTarif as its editor. Together with DropDownList, this limits the
                ' tariff to the values in that list.
                .EditorComponent = Me.CbTarif
                .CellActivation = Activation.AllowEdit
                .CellClickAction = CellClickAction.Default
                .Style = ColumnStyle.DropDownList
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 130
                .MinWidth = 100
                ' This takes m_DefTarif at the moment the layout is built, so later changes to it
                ' need the column default set again.
                .DefaultCellValue = Me.m_DefTarif
            End With

            TmpColumn = e.Layout.Bands(0).Columns("NoArticle")
            With TmpColumn
                .Hidden = False
                .Header.Caption = "No Article"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .Style = ColumnStyle.Default
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
                .DefaultCellValue = ""
            End With

            TmpColumn = e.Layout.Bands(0).Columns("Désignation")
            With TmpColumn
                .Hidden = False
                .Header.Caption = "Désignation"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 200
            End With

            TmpColumn = e.Layout.Bands(0).Columns("Dimension")
            With TmpColumn
                .Hidden = True
                .Header.Caption = "Dimension"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 200
            End With

            TmpColumn = e.Layout.Bands(0).Columns("TexteEti")
            With TmpColumn
                .Hidden = True
                .Header.Caption = "Texte Etiquette"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.True
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 100
            End With

            TmpColumn = e.Layout.Bands(0).Columns("Qte")
            With TmpColumn
                .Hidden = False
                .Header.Caption = "Qte"
                .CellClickAction = CellClickAction.EditAndSelectText
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 65
                ' Shows three decimals, so the default quantity of 1 is displayed as "1.000".
                .Format = "0.000"
                .DefaultCellValue = 1
            End With

            TmpColumn = e.Layout.Bands(0).Columns("NoPrincipal")
            With TmpColumn
                .Hidden = False
                .Header.Caption = "No Principal"
                ' A click here selects the whole row rather than entering the cell.
                .CellClickAction = CellClickAction.RowSelect
                .CellMultiLine = DefaultableBoolean.False
                .AllowRowFiltering = DefaultableBoolean.False
                .Width = 50
                .DefaultCellValue = False
                ' Sorted descending, so rows flagged as main article come first.
                .SortIndicator = SortIndicator.Descending
            End With

            ' Initialise le Override
            With e.Layout.Bands(0).Override
                .AllowDelete = Infragistics.Win.DefaultableBoolean.True
                ' New articles are entered in a template row kept at the bottom of the band.
                .AllowAddNew = AllowAddNew.TemplateOnBottom
                .AllowColMoving = AllowColMoving.NotAllowed
                .AllowColSizing = AllowColSizing.Default
                .AllowColSwapping = AllowColSwapping.NotAllowed
                .RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
                ' Rows grow to fit multi-line text such as the designation, up to 5 lines.
                .RowSizingAutoMaxLines = 5
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
                .RowSizing = RowSizing.AutoFree
                .RowSelectorHeaderStyle = RowSelectorHeaderStyle.None


                .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
                .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
                .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
                .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
                .AddRowAppearance.BackColor = Color.LightYellow
                .AddRowAppearance.ForeColor = Color.Blue
                .TemplateAddRowSpacingAfter = -1
                .TemplateAddRowSpacingBefore = -1


                .SpecialRowSeparator = SpecialRowSeparator.FixedRows
                .SpecialRowSeparatorAppearance.BackColor = Color.Maroon
                .SelectedRowAppearance.BackColor = Color.Silver
            End With

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem


        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GridArticle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticle.Click
        ' ElementFromPoint needs client coordinates, so the mouse position is converted to the
        ' grid before the lookup.
        Dim mtgElements As Infragistics.Win.UltraWinGrid.UltraGridUIElement = Me.GridArticle.DisplayLayout.UIElement
        Dim mtgPoint As Point = Me.GridArticle.PointToClient(Control.MousePosition)

        ' Vérifie si on a bien cliqué sur le header de la cellule
        Dim mtgUIElement As Infragistics.Win.UIElement = mtgElements.ElementFromPoint(mtgPoint)
        If mtgUIElement IsNot Nothing Then
            ' Only a click inside the row selector header counts. A click on a cell finds no such
            ' ancestor and leaves the selection as it is.
            mtgUIElement = mtgUIElement.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowSelectorHeaderUIElement))
        End If
        If mtgUIElement IsNot Nothing Then
            ' Clicking the row selector header selects every row in the grid.
            Me.GridArticle.Selected.Rows.AddRange(Me.GridArticle.Rows.All)
        End If
    End Sub

    Private Sub GridArticle_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridArticle.AfterRowActivate
        System.Console.WriteLine("AfterRowActivate")
        Dim ThrdActiveGridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Me.GridArticle.ActiveRow

        Try
            Dim UC_NoPrincipal As Infragistics.Win.UltraWinGrid.UltraGridColumn
            UC_NoPrincipal = Me.GridArticle.DisplayLayout.Bands(0).Columns.Item("NoPrincipal")
            ' NoPrincipal cannot be edited on the add row, so the main-article flag can only be
            ' set on a row that already exists.
            If ThrdActiveGridRow.IsAddRow Then
                UC_NoPrincipal.CellActivation = Activation.NoEdit
            Else
                UC_NoPrincipal.CellActivation = Activation.AllowEdit
                ' m_CurTarif follows only existing rows. While the add row is active, it keeps the
                ' tariff of the last existing row that was active.
                m_CurTarif = ThrdActiveGridRow.Cells.Item("Tarif").Text
            End If
        Catch ex As Exception
        End Try
        System.Console.WriteLine(ThrdActiveGridRow.IsAddRow.ToString)
    End Sub
#End Region

#Region " Chaine de caractères "
#End Region

#Region " Initialise new WdwLsh "
#End Region

End Class
