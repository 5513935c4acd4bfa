' Drives the symbol insertion form's three linked Infragistics grids: a type grid, a symbol-type
' grid and a file grid of drawings. Selecting a type row stores its folder and type, restores the
' last chosen symbol-type row and cascades into SetGridTypeSymbole, which records the symbol type
' and filter, restores the view and refills the file table through DwgFilesList. Selecting a file
' row fills the thumbnail, status bar, designation label and the path, name and insertion-option
' fields that the insert, open and reference buttons work from, and resets them when no real row
' is active. The helper functions build the material folder path, prefix the library path, add a
' view letter to the symbol filter and look up a dynamic block name in the options table. With
' Option Compare Text, string = and <> tests and Select Case on strings ignore case, so the
' grid-name cases and the "*" filter test match in any case.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports CalriBexInfragisticsShared.CsApparence
Imports TelreNex.DsPinsert

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

    ' Boolean Get Ref
    ' Type Materiel (m) Type (t) Type Symbole (s)
    ' Vue courant (0=Plan - 1=Arrière - 2=Côté - 3=Dessus)

    ' Resize automatique de la largeur des colonnes de la Grid
    Private Sub GridResize(ByVal Grid As UltraGrid)
        Dim sBandU0 As UltraGridBand

        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            Select Case Grid.Name
                Case "GridType"
                    sBandU0 = Grid.DisplayLayout.Bands(0)
                Case "GridTypeSymbole"
                    sBandU0 = Grid.DisplayLayout.Bands(0)
                Case "GridFiles"
                    sBandU0 = Grid.DisplayLayout.Bands(0)
            End Select
        End If

        ' The sizing step only runs once the grid is bound and band 0 has columns, so calling it
        ' before binding does nothing.
        If Grid.DisplayLayout.Bands(0).Columns.Count > 0 Then
            ' ResizeControl - ColSpaceWidth: initialise la valeur de l'espace qui est laissé à l'utilisateur
            Dim GridWith As Integer
            Dim ColSpaceWidth As Integer
            ' Init de la largeur de la Grid
            GridWith = Grid.Width

            Dim Col As UltraGridColumn
            ' Adds up the widths of every visible column except TypeSymbole to find how much of
            ' the grid width the columns already take.
            For Each Col In Grid.DisplayLayout.Bands(0).Columns
                If Not Col.Hidden And Col.Key <> "TypeSymbole" Then
                    ColSpaceWidth += Col.Width
                End If
            Next Col
            ' Free space is the grid width minus the summed widths minus a 30 pixel margin; for
            ' example a 400 pixel grid whose only counted column is a 125 pixel FilterSymbole
            ' gives 400 - 125 - 30 = 245, which is above 75.
            ColSpaceWidth = GridWith - ColSpaceWidth - 30
            If ColSpaceWidth > 75 Then
                ' Needs a column keyed FilterSymbole in band 0 of the grid passed in; its width is
                ' set back to its MinWidth, which GridTypeSymbole_InitializeLayout sets to 125.
                Grid.DisplayLayout.Bands(0).Columns("FilterSymbole").Width _
                = Grid.DisplayLayout.Bands(0).Columns("FilterSymbole").MinWidth
            End If
        End If

    End Sub

#Region "Methods - SetGridType"

    ''' <summary>
    ''' Takes the active type row into m_CurSubFolderPath, m_CurType and m_CurFolderPath, saves the
    ''' type as the last selection, then restores the saved symbol-type row and runs
    ''' SetGridTypeSymbole for it.
    ''' </summary>
    Private Sub SetGridType()
        ' Emptying the file table first means a missing active row or a later exception leaves no
        ' files from the previous type on screen.
        ClearGridFiles()
        Try
            Dim curRow As UltraGridRow = GridType.ActiveRow
            If Not curRow Is Nothing Then
                GridType.ActiveRow.Selected = True
                '  On récupère le path par rapport au répertoire de la bibliothèque
                m_CurSubFolderPath = curRow.Cells("FolderPath").Text
                '  Le Type
                m_CurType = curRow.Cells("Type").Text
                '  On récupère le DirMateriel
                m_CurFolderPath = ChpDirMateriel.Text
                '  On met à jour la sauvegarde du Type
                SetLastSelected("Type", m_CurType)
                '  On récupère le Type Symbole = TypeSymbole
                Dim LastSelected As Integer = GetLastSelected("TypeSymbole")
                ' A result of -1 from GetLastSelected activates no symbol type and leaves the file
                ' list empty.
                If LastSelected = -1 Then
                    ClearGridFiles()
                Else
                    ' The same value is used as the binding source position and as the grid row
                    ' index, so both must follow the same row order; an index past the last row
                    ' raises an exception that the Catch below reports.
                    BdsTypeSymbole.Position = LastSelected
                    GridTypeSymbole.ActiveRow = GridTypeSymbole.Rows(LastSelected)
                    ' On met à jour les parametres du filtreSymbole et Vue
                    SetGridTypeSymbole()
                End If
            End If
        Catch ex As Exception
            ' Errors are only shown in a message box and not rethrown, so the form stays open with
            ' the file list already cleared.
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, _
                            "SetGridType Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Permet de récupérer les Types vide dans le Grid Type de type Racine d'un Materiel
    ' pour ne pas mettre en plus dans le cas de Vue 1 dessin plus la racine ...
    Private Sub TypeEmptyFolder()
        Dim Rows As Infragistics.Win.UltraWinGrid.RowEnumerator
        Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow

        Rows = GridType.Rows.GetEnumerator
        Do While Rows.MoveNext
            Row = Rows.Current
        Loop
    End Sub

#End Region

#Region "Methods GridType.InitializeLayOut"

    ''' <summary>
    ''' Hides every bound column of band 0, then shows only Type as a read-only column where any
    ''' click selects the whole row.
    ''' </summary>
    Private Sub GridType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridType.InitializeLayout

        ' Carcatéristique commune pour chaque colonne
        Try
            ' Pas d'ascenseur horizontal mais une flèche
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
            ' ResizeAllColumns scales the visible columns to fill the grid width, so the width of
            ' 100 set below is only a starting size.
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns

            Dim Col As UltraGridColumn
            For Each Col In e.Layout.Bands(0).Columns
                Col.Hidden = True
            Next Col

            '  Colonne : Type
            Col = e.Layout.Bands(0).Columns("Type")
            Col.Hidden = False
            Col.Header.Caption = "Type"
            ' Disabled activation keeps the cell out of edit mode, and RowSelect turns a click on
            ' it into a row selection.
            Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            Col.Width = 100
            ' Caracteristiques par Band
            Dim oBand As UltraGridOverride = e.Layout.Override

            ' Shared colours and styles for band 0 come from SetGridAppearance in CsApparence.
            SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Methods - SetGridTypeSymbole"

    ''' <summary>
    ''' Takes the active symbol-type row into m_CurTypeSymbole and m_CurFiltreSymbole, saves it as
    ''' the last selection, restores the view through GetLastView, shows the view images with
    ''' SetVue, and only then refills the files with DwgFilesList, so the view is already set when
    ''' the list is built.
    ''' </summary>
    Private Sub SetGridTypeSymbole()
        ClearGridFiles()
        Try
            Dim curRow As UltraGridRow = GridTypeSymbole.ActiveRow
            If Not curRow Is Nothing Then
                GridTypeSymbole.ActiveRow.Selected = True
                '  On récupère le TypeSymbole
                m_CurTypeSymbole = curRow.Cells("TypeSymbole").Text
                '  On récupère le Filtre Symbole
                m_CurFiltreSymbole = curRow.Cells("FilterSymbole").Text
                '  On met à jour la sauvegarde du TypeSymbole
                SetLastSelected("TypeSymbole", m_CurTypeSymbole)
                '  On récupère la Vue
                m_CurVue = GetLastView()
                '  On affiche les image de la vue
                SetVue()
                '  On remplie la grille pour la vue sélectionnée
                DwgFilesList(m_GetRef, False, FilterFile.AllRef)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, _
                            "SetGridTypeSymbole Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region "Methods GridTypeSymbole.InitializeLayOut"

    ''' <summary>
    ''' Same pattern as the type grid: every column is hidden, then TypeSymbole and FilterSymbole
    ''' are shown read-only with row selection on click.
    ''' </summary>
    Private Sub GridTypeSymbole_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridTypeSymbole.InitializeLayout

        ' Carcatéristique commune pour chaque colonne
        Try
            ' Pas d'ascenseur horizontal mais une flèche
            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
            ' ExtendLastColumn stretches FilterSymbole, the last visible column, into any space
            ' left over instead of scaling both columns.
            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

            Dim Col As UltraGridColumn
            For Each Col In e.Layout.Bands(0).Columns
                Col.Hidden = True
            Next Col

            '  Colonne : TypeSymbole
            Col = e.Layout.Bands(0).Columns("TypeSymbole")
            Col.Hidden = False
            Col.Header.Caption = "Type Symbole"
            Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            Col.Width = 125
            ' MinWidth equal to Width keeps each column from being dragged narrower than 125
            ' pixels.
            Col.MinWidth = 125
            ' Colonne : FilterSymbole
            Col = e.Layout.Bands(0).Columns("FilterSymbole")
            Col.Hidden = False
            Col.Header.Caption = "Filtre Symbole"
            Col.CellActivation = Infragistics.Win.UltraWinGrid.Activation.Disabled
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.CellMultiLine = Infragistics.Win.DefaultableBoolean.False
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            Col.Width = 125
            Col.MinWidth = 125

            ' Caracteristiques par Band
            Dim oBand As UltraGridOverride = e.Layout.Override

            SetGridAppearance(e.Layout, 0, False)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Methods GridFiles.AfterSelectChange"

    ''' <summary>
    ''' Switches the open button's tooltip between singular and plural wording, then copies each
    ''' row's selection state into its Selected cell so the data source records which files are
    ''' chosen.
    ''' </summary>
    Private Sub GridFiles_AfterSelectChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterSelectChangeEventArgs) Handles GridFiles.AfterSelectChange
        Try

            ' More than one selected row gets the plural text; zero or one row gets the singular
            ' text.
            If Me.GridFiles.Selected.Rows.Count > 1 Then
                UltraToolTipManager1.GetUltraToolTip(BtnOpenDwg).ToolTipText = "Ouvrir les symboles sélectionnés"
            Else
                UltraToolTipManager1.GetUltraToolTip(BtnOpenDwg).ToolTipText = "Ouvrir le symbole sélectionné"
            End If

            If GridFiles.Rows.Count > 0 Then
                Dim UgR As UltraGridRow
                Dim Rows As RowEnumerator
                '  Initialise le select
                Rows = GridFiles.Rows.GetEnumerator
                Do While Rows.MoveNext
                    UgR = Rows.Current
                    ' Rows whose Selected value is Nothing are left as they are; a DBNull value is
                    ' not Nothing, so such a cell is still overwritten with True or False.
                    If UgR.Cells("Selected").Value IsNot Nothing Then
                        UgR.Cells("Selected").Value = IIf(UgR.Selected, True, False)
                    End If
                Loop
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, _
                            "GridFiles_AfterSelectChange", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' UpdateData commits the Selected values to the bound table; it sits outside the Try, so
        ' it runs even after a reported error and its own exceptions are not caught here.
        GridFiles.UpdateData()
    End Sub

#End Region

#Region "Methods GridFiles.BeforeRowsDeleted"

    Private Sub GridFiles_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles GridFiles.BeforeRowsDeleted
        ' Rows are deleted from the file grid without the grid's built-in confirmation message.
        e.DisplayPromptMsg = False
    End Sub

#End Region

#Region "Methods GridFiles.InitializeLayOut"

    ' Procedure pour Initialiser le Grid de la liste des fichiers
    ' Version DataSet
    Private Sub GridFiles_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridFiles.InitializeLayout

        ' Unlike the other two grids, this layout does not hide every column first: only Files and
        ' IsDynamic are made visible, and columns not named here keep their default visibility.
        e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        e.Layout.Appearance.BackColor = Color.FromName("ControlLight")
        ' The shared appearance is applied before the column setup, so the column and band
        ' settings below take precedence over it.
        Call SetGridAppearance(e.Layout, 0, False)

        ' Carcatéristique commune pour chaque colonne
        Try

            '  Colonne : Files
            Dim Col As UltraGridColumn = e.Layout.Bands(0).Columns("Files")
            ' A column key missing from the bound table raises an exception here and skips the
            ' rest of the setup, which the Catch reports in a message box.
            Col.Hidden = False
            Col.Header.Caption = " Symboles"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : FullFolderPath
            Col = e.Layout.Bands(0).Columns("FullFolderPath")
            Col.Hidden = True
            Col.Header.Caption = "FullFolderPath"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : FolderPath
            Col = e.Layout.Bands(0).Columns("FolderPath")
            Col.Hidden = True
            Col.Header.Caption = "FolderPath"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : DwgName
            Col = e.Layout.Bands(0).Columns("DwgName")
            Col.Hidden = True
            Col.Header.Caption = "DwgName"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : Désignation
            Col = e.Layout.Bands(0).Columns("Désignation")
            Col.Hidden = True
            Col.Header.Caption = "Désignation"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : AsRef
            Col = e.Layout.Bands(0).Columns("AsRef")
            Col.Hidden = True
            Col.Header.Caption = "AsRef"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            '  Colonne : DynBlockName
            Col = e.Layout.Bands(0).Columns("DynBlockName")
            Col.Hidden = True
            Col.Header.Caption = "DynBlockName"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
            Col.Width = 100
            Col.DefaultCellValue = ""

            '  Colonne : IsDynamic
            Col = e.Layout.Bands(0).Columns("IsDynamic")
            Col.Hidden = False
            Col.Header.Caption = "Dynamic Bloc"
            Col.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
            Col.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
            Col.Width = 20
            Col.DefaultCellValue = False
            ' IsDynamic is drawn with the CkDynamic editor as a 20 pixel column that defaults to
            ' False.
            Col.EditorComponent = CkDynamic

            '  Colonne : IndexList
            Col = e.Layout.Bands(0).Columns("IndexList")
            Col.Hidden = True
            Col.Header.Caption = "IndexList"

            '  Colonne : Selected
            Col = e.Layout.Bands(0).Columns("Selected")
            Col.Hidden = True
            Col.Header.Caption = "Selected"

            ' Caracteristiques par Band
            Dim oBand As UltraGridOverride = e.Layout.Bands(0).Override
            ' Users cannot delete, add, move, resize or swap columns in the file list; it only
            ' reflects what DwgFilesList loads.
            oBand.AllowDelete = Infragistics.Win.DefaultableBoolean.False
            oBand.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
            oBand.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
            ' Paramétrage du Row Height
            oBand.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
            oBand.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
            ' AutoFree row sizing lets each row grow with its content, up to the 5 lines set next.
            oBand.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            oBand.RowSizingAutoMaxLines = 5
            ' Paramétrages des sélecteurs
            oBand.RowSelectors = Infragistics.Win.DefaultableBoolean.True
            oBand.RowSelectorStyle = Infragistics.Win.HeaderStyle.XPThemed
            oBand.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
            oBand.RowSelectorHeaderStyle = Infragistics.Win.UltraWinGrid.RowSelectorHeaderStyle.SeparateElement
            ' Paramétrage du Filtre sur les colonnes
            oBand.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
            oBand.FilterOperandStyle = Infragistics.Win.UltraWinGrid.FilterOperandStyle.Edit
            oBand.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
            oBand.FilterOperatorLocation = Infragistics.Win.UltraWinGrid.FilterOperatorLocation.Hidden
            oBand.FilterOperatorDropDownItems = Infragistics.Win.UltraWinGrid.FilterOperatorDropDownItems.Equals
            oBand.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.StartsWith
            oBand.FilterRowPrompt = ""
            oBand.FilterRowAppearance.BackColor = Color.LightYellow

            ' Extended selection allows Ctrl and Shift multi-selection, which feeds the plural
            ' tooltip and the Selected cells in GridFiles_AfterSelectChange.
            oBand.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation de la Liste des Fichier" & vbCrLf & ex.Message, _
                            "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


#End Region

    ' Procedure pour vider les grid et les Print Préview
    Private Sub ClearGridFiles()

        ' On vide le dataTable
        Ds_Pinsert.Pins_ListInsert.Clear()
        ' Grid Aperçu
        Me.ImgThumbail.Appearance.Image = Nothing
    End Sub

#Region "Methods - SetGridFiles"
    ''' <summary>
    ''' Loads the active file row into the thumbnail, status bar, designation label and the path,
    ''' name and insertion fields, or resets all of them when there is no active row or the active
    ''' row is the filter row.
    ''' </summary>
    Private Sub SetGridFiles()
        Dim Empty As Boolean
        Dim curRow As UltraGridRow = GridFiles.ActiveRow
        If Not curRow Is Nothing Then
            ' The filter row holds no file, so activating it is handled the same way as having no
            ' active row.
            If Not curRow.IsFilterRow Then
                GridFiles.ActiveRow.Selected = True
                Dim Path As String = curRow.Cells("FullFolderPath").Text
                StatusBar.Panels("Status").Text = Path
                ' The thumbnail is read from the drawing at the full path shown in the status bar.
                ImgThumbail.Appearance.Image = ObjDwgThumbnail.GetDwgThumbnail(Path, False)
                ' On calcule le ShortPath
                If m_CurSubFolderPath = "" Then
                    ' With no sub folder the short path is the material directory alone; otherwise
                    ' the sub folder is appended to it through CsFileFolder.AddDirSep.
                    m_FileShortPath = ChpDirMateriel.Text
                Else
                    m_FileShortPath = CsFileFolder.AddDirSep(ChpDirMateriel.Text) _
                        & m_CurSubFolderPath
                End If
                ' On affecte FilePath et FileName
                m_FilePath = System.IO.Path.GetDirectoryName(Path)
                ' Together with the line above this splits the full path, so
                ' "C:\Lib\Elec\PRISE.dwg" gives m_FilePath "C:\Lib\Elec" and m_FileName
                ' "PRISE.dwg".
                m_FileName = System.IO.Path.GetFileName(Path)
                '  On récupère les options de l'insertion
                m_DynBlockName = curRow.Cells("DynBlockName").Text
                ' CBool is applied straight to the IsDynamic and AsRef values, so both cells are
                ' expected to hold values convertible to Boolean.
                m_IsDynamic = CBool(curRow.Cells("IsDynamic").Value)
                m_AsReference = CBool(curRow.Cells("AsRef").Value)
                '  On récupère la Désignation
                Dim MatDesignation As String = curRow.Cells("Désignation").Text
                LblDésignation.Text = MatDesignation
                ' Boutons
                BtnInsertSym.Enabled = (m_FormShowMode = frmShowMode.AsDialog)
                BtnOpenDwg.Enabled = True
                BtnReference.Enabled = True
            Else
                Empty = True
            End If
        Else
            Empty = True
        End If

        ' Clears the label, disables the three buttons, drops the thumbnail and empties the short
        ' path, file name and insertion options so later actions see no file.
        If Empty Then
            LblDésignation.Text = ""
            BtnInsertSym.Enabled = False
            BtnOpenDwg.Enabled = False
            BtnReference.Enabled = False

            Me.ImgThumbail.Appearance.Image = Nothing
            ' On recise les paramètres
            m_FileShortPath = ""
            m_FileName = ""
            m_DynBlockName = ""
            m_IsDynamic = False
            m_AsReference = False
            LblDésignation.Text = ""
        End If
    End Sub


#End Region

#Region "Method GridFiles.DoubleClickRow"
    ''' <summary>
    ''' In AsForm mode a double click opens the drawing; in AsDialog mode it inserts it as the
    ''' insert button would, then hides the form when m_ShowMode is desmodal or otherwise hands
    ''' focus back to the window m_HandleDoc.
    ''' </summary>
    Private Sub GridFiles_DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles GridFiles.DoubleClickRow
        Select Case m_FormShowMode
            Case frmShowMode.AsForm
                If GridFiles.Rows.Count > 0 Then
                    Dim Rows As Infragistics.Win.UltraWinGrid.SelectedRowsCollection = GridFiles.Selected.Rows
                    If Rows.Count > 0 Then
                        ' Only the first row of the selection is opened, even when several are
                        ' selected; Process.Start with a file path opens it in the application
                        ' associated with its extension.
                        Process.Start(Rows(0).Cells("FullFolderPath").Text)
                    End If
                End If
            Case frmShowMode.AsDialog
                Insert("BtnInsertSym")
                If m_ShowMode = ShowModes.desmodal Then
                    Me.Hide()
                Else
                    SetFocus(m_HandleDoc)
                End If
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Builds the material path from the innermost part outwards: the symbol-type folder is taken
    ''' first, then the type folder and finally the material folder are put in front of it, skipping
    ''' any row that is Nothing or has an empty FolderPath.
    ''' </summary>
    Private Function GetFolderPath() As String
        Dim MatPath As String = String.Empty
        ' 3. On récupère le chemin du symbole
        If Not m_CurTypeSymboleRow Is Nothing Then
            If m_CurTypeSymboleRow.FolderPath <> String.Empty Then
                ' Each added part is passed through AddStartDirSep before the existing text, so
                ' the symbol-type and type folders join with a separator between them.
                MatPath = CsFileFolder.AddStartDirSep(m_CurTypeSymboleRow.FolderPath) & MatPath
            End If
        End If
        ' 2. On ajoute éventuellement le Type
        '    pour constituer le chemin du Materiel
        If Not m_CurTypeRow Is Nothing Then
            If m_CurTypeRow.FolderPath <> String.Empty Then
                MatPath = CsFileFolder.AddStartDirSep(m_CurTypeRow.FolderPath) & MatPath
            End If
        End If
        ' 1. On ajoute le sous dossier du Materiel
        If Not m_CurMaterielRow Is Nothing Then
            If m_CurMaterielRow.FolderPath <> String.Empty Then
                ' The material folder is put in front without AddStartDirSep, so its own form,
                ' absolute or relative, is kept at the start of the result.
                MatPath = m_CurMaterielRow.FolderPath & MatPath
            End If
        End If
        ' Nettoyage du chemin
        MatPath = MatPath.Replace("\\", "\").Trim
        ' Supprime le \ terminal
        MatPath = CsFileFolder.RemoveEndDirSep(MatPath)
        ' When every row is Nothing or every FolderPath is empty, MatPath is still empty at the
        ' cleanup step and an empty path is returned.
        Return MatPath
    End Function

    ' Fonction ajoutant #dirmateriel au FolderPpath
    ' FolderPath = FullFolderPath
    Private Function GetFullFolderPath(ByVal FolderPath As String) As String

        ' Doubled backslashes are collapsed and spaces trimmed before the prefix test, so the test
        ' sees the tidied path.
        FolderPath = FolderPath.Replace("\\", "\").Trim
        Dim FullFoldeerPath As String = FolderPath
        If FolderPath.Length > 0 Then
            ' Only paths starting with "\" or "..\" are treated as library-relative; "C:\X" or
            ' "Elec" are returned unchanged, and an empty path comes back empty.
            If FolderPath.StartsWith("\") Or FolderPath.StartsWith("..\") Then
                ' Every ".." in the path is removed before m_BiblioPath is prepended, so
                ' "..\Elec\Prises" with m_BiblioPath "D:\Biblio" gives "D:\Biblio\Elec\Prises".
                FullFoldeerPath = m_BiblioPath & FullFoldeerPath.Replace("..", "")
            End If
        End If
        Return FullFoldeerPath
    End Function

    ' Obtention du Filtre Symbole
    Private Function GetFilterSymbole() As String
        ' Starts from the trimmed FilterSymbole of the current symbol-type row, or empty when
        ' there is no row.
        Dim FilterSymb As String = String.Empty
        If Not m_CurTypeSymboleRow Is Nothing Then
            If m_CurTypeSymboleRow.FilterSymbole <> String.Empty Then
                FilterSymb = m_CurTypeSymboleRow.FilterSymbole.Trim
            End If
        End If
        ' An empty filter or "*" means no filtering, so no view letter is added and an empty
        ' string is returned.
        If FilterSymb = String.Empty Or FilterSymb = "*" Then
            FilterSymb = String.Empty
        Else
            ' Other views add a letter: Plan adds nothing, Back adds "A", Side adds "C" and UP
            ' adds "D", so "PR" in Side view becomes "PRC"; any other m_CurVue value leaves the
            ' filter as it is.
            Select Case m_CurVue
                Case TypeView.Plan
                Case TypeView.Back
                    FilterSymb &= "A"
                Case TypeView.Side
                    FilterSymb &= "C"
                Case TypeView.UP
                    FilterSymb &= "D"
            End Select
        End If
        Return FilterSymb
    End Function

    ''' <summary>
    ''' Returns the dynamic block name recorded in the options table for the given folder and
    ''' drawing, or an empty string when no row matches, the row is not dynamic or any error occurs.
    ''' </summary>
    Private Function GetDynBlocName(ByVal FolderPath As String, ByVal DwgName As String) As String
        Dim Res As String = String.Empty
        Dim myrows() As DataRow = Nothing
        Try
            ' Single quotes are doubled so the values stay inside the quoted literals of the
            ' DataTable.Select expression; a drawing named O'Neil becomes 'O''Neil'.
            Dim Query As String = "FolderPath='" & Replace(FolderPath, "'", "''") & "' And DwgName='" & Replace(DwgName, "'", "''") & "'"
            myrows = Ds_Pinsert.pIns_Opt_ListInsert.Select(Query)
            ' When several option rows match, only the first one returned by Select is used.
            If myrows.Length > 0 Then
                Dim OptRow As pIns_Opt_ListInsertRow = CType(myrows(0), pIns_Opt_ListInsertRow)
                ' The typed IsDynamic and DynBlockName properties throw for DBNull values; that
                ' exception falls into the empty Catch and leaves the result empty.
                If OptRow.IsDynamic Then
                    Res = OptRow.DynBlockName
                End If
                OptRow = Nothing
            End If
        Catch ex As Exception
        End Try

        Return Res
    End Function

End Class
