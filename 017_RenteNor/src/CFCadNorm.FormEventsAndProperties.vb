' Drives the lifecycle of a layer and alias configuration form that holds two CadNorm data sets,
' one for the active drawing and one for the shared database, and exposes the properties a host
' sets before showing it. Load sets the title and grid resources once, builds the grid tooltips
' and blanks the status bar. Shown then reads saved preferences from the registry, pushes them
' into the controls, positions the window by show mode, resets the change flags and marks the form
' as loaded. Closing stores the window size and, on acceptance, saves preferences, grid column
' layouts and database changes. Option Compare Text makes every string "=" in this file
' case-insensitive.
Option Compare Text
Imports MelviBex
Imports TelreNex

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinTabControl
Imports CalriBexInfragisticsShared

Partial Public Class CFCadNorm
    Inherits System.Windows.Forms.Form

#Region ".... Events et Delegates (Forms with DllNet)...."
    Public Event DataUpdated As DataUpdatedEventHandler
#End Region

#Region ".. Evènements OnFormClosed              ...."
    ''' <summary>
    ''' Runs after the form is gone, so the column chooser window it owns is closed too; clearing
    ''' the field leaves later Nothing checks seeing no chooser.
    ''' </summary>
    Private Sub Form_Closed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If (ObjColumnChooser IsNot Nothing) Then
            ObjColumnChooser.Close()
            ObjColumnChooser = Nothing
        End If
        Return
    End Sub
#End Region

#Region ".. Evènements OnFormClosing             ...."
    Private Sub Form_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Size is written on every close whatever the reason or result, so a cancelled session
        ' still restores its last size through GetRegValues.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Width", Me.Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Height", Me.Height, False)

        ' Preferences and database changes are saved only when the close counts as acceptance; any
        ' other CloseReason, such as a Windows shutdown or an MDI parent closing, stores the size
        ' and nothing more.
        Select Case e.CloseReason
            ' CloseReason.None is the programmatic case, for example a modal dialog ended by
            ' setting DialogResult, so only an explicit OK saves.
            Case CloseReason.None
                Select Case Me.DialogResult
                    Case DialogResult.OK
                        SetRegValues()
                        'Sauvegarde DataBase : Contient tous les fichiers CadNorm Disponibles (Tous les Clients)
                        DbDataModified()
                End Select
            ' A title-bar close leaves DialogResult at None, so it saves like OK; a Cancel result
            ' discards the session.
            Case CloseReason.UserClosing
                Select Case Me.DialogResult
                    Case DialogResult.None, DialogResult.OK
                        SetRegValues()
                        'Sauvegarde DataBase : Contient tous les fichiers CadNorm Disponibles (Tous les Clients)
                        DbDataModified()
                End Select
        End Select
        Return
    End Sub
#End Region

#Region ".. Evènements OnFormLoad                ...."
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' m_FormLoaded only becomes True at the end of Form_Shown, so the title and French grid
        ' resources are applied on the first load only.
        If (m_FormLoaded = False) Then
            Me.Text = " CadNormes - Configurateur de couches SIA - Utilisateur"
            CsGridRessources.SetResourceFrench()
        End If

        ' The tooltip helpers are rebuilt on every load, each with all tips switched on.
        InitToolTipGrid(True)

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("Updated").Text = ""
        StatusBar.Panels("Deleted").Text = ""
        StatusBar.Panels("Added").Text = ""
        Return
    End Sub
#End Region

#Region ".. Evènements OnFormShow                ...."
    ''' <summary>
    ''' Finishes setup once the form is visible, so the registry values and window position apply to
    ''' real control sizes.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try

            ' GetRegValues must run before SetValues, because SetValues shows m_ImportePath and
            ' m_ImporteFile, which are only filled from the registry here.
            GetRegValues()
            SetValues()

            ' An MDI child is left where its parent puts it; only a standalone form is placed by
            ' CsWindows.
            Select Case m_FormShowMode
                Case frmShowMode.OpenMDI
                Case frmShowMode.OpenForm
                    CsWindows.SetWnPositionScreen(Me)
            End Select

            '----------------- Drafting
            DataDbChanged = False
            ' Both change flags are reset after loading, so the values pushed into the controls
            ' above do not count as user edits.
            DataDwgChanged = False

            ListGridsColor()

            ' If anything above throws, this line is skipped and m_FormLoaded stays False, so the
            ' next Load sets the title and resources again.
            m_FormLoaded = True
            ' Lets pending messages such as repaints be processed before the status text switches
            ' to editing.
            System.Windows.Forms.Application.DoEvents()

            StatusBar.Panels("Status").Text = "Edition..."
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'ouverture des listes de CadNorm!.", "Affiche les Clients", MessageBoxButtons.OK, MessageBoxIcon.Error)
            StatusBar.Panels("Status").Text = "Erreur lors de l'ouverture des listes de CadNorm!...."
        End Try
        Return
    End Sub
#End Region

#Region " Gestion des InfoBulles pour Grid                                                                  "
    ''' <summary>
    ''' Builds one tooltip helper per alias grid and one for the database group-to-alias grid, all
    ''' sharing UltraToolTipManager. EnabledTips sets the grid, header, row and cell tips of each.
    ''' The edit-button tip follows it only on the two alias grids and is always off on the group
    ''' grid. GridDwgGroupeToAlias gets no helper here.
    ''' </summary>
    Private Sub InitToolTipGrid(ByVal EnabledTips As Boolean)

        'Alias ou ds Plan
        uToolTipDwgGridCadNorm = New ToolTipGridCadNorm(Me.GridDwgAlias, Me.UltraToolTipManager)
        With uToolTipDwgGridCadNorm
            .EnabledEditButton = EnabledTips
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With

        uToolTipDbGridCadNorm = New ToolTipGridCadNorm(Me.GridDbAlias, Me.UltraToolTipManager)
        With uToolTipDbGridCadNorm
            .EnabledEditButton = EnabledTips
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With

        uToolTipGridGroupeCadNorm = New ToolTipGridGroupeCadNorm(Me.GridDbGroupeToAlias, Me.UltraToolTipManager)
        With uToolTipGridGroupeCadNorm
            .EnabledEditButton = False
            .EnabledGrid = EnabledTips
            .EnabledHeader = EnabledTips
            .EnabledRow = EnabledTips
            .EnabledCell = EnabledTips
        End With
    End Sub
#End Region

#Region "Manipulation des Filtres Colonne                                                                   "
    ''' <summary>
    ''' Walks every band of the four alias and group grids with a band enumerator and clears its
    ''' column filters, so child bands are reset as well as band 0. Both grid sets are then
    ''' refreshed through RefreshGridsDwg and RefreshGridsDb.
    ''' </summary>
    Private Sub ClearAllFilters(ByVal RefreshGrids As Boolean)
        Dim bandEnum As BandEnumerator

        bandEnum = GridDwgAlias.DisplayLayout.Bands.GetEnumerator
        While bandEnum.MoveNext
            bandEnum.Current.ColumnFilters.ClearAllFilters()
        End While

        bandEnum = GridDbAlias.DisplayLayout.Bands.GetEnumerator
        While bandEnum.MoveNext
            bandEnum.Current.ColumnFilters.ClearAllFilters()
        End While

        bandEnum = GridDbGroupeToAlias.DisplayLayout.Bands.GetEnumerator
        While bandEnum.MoveNext
            bandEnum.Current.ColumnFilters.ClearAllFilters()
        End While

        bandEnum = GridDwgGroupeToAlias.DisplayLayout.Bands.GetEnumerator
        While bandEnum.MoveNext
            bandEnum.Current.ColumnFilters.ClearAllFilters()
        End While

        RefreshGridsDwg(False)
        RefreshGridsDb(False)
    End Sub

#End Region

#Region "   Sauvegarde des Columns de la grille (Enabled, Sort, Visibles, et Positions), dans un Fichier XMLGrid de référence          "

    ''' <summary>
    ''' Serializes band 0 of each of the four grids into its own XML file under the UserDataGrid
    ''' folder of the application path. Child bands are not written. The file names match the
    ''' XmlFileName values that LoadGridsColumnsState expects, so a layout saved here is read back
    ''' by grid name. SetRegValues calls this on every accepted close.
    ''' </summary>
    Private Sub SaveGridsColumnsState()
        Dim StFileName As String

        StFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\UserDataGrid") & "GridDbAlias.xml"
        CsGridSerialize.GridColumnSerialize(GridDbAlias.DisplayLayout.Bands(0), StFileName)

        StFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\UserDataGrid") & "GridDwgAlias.xml"
        CsGridSerialize.GridColumnSerialize(GridDwgAlias.DisplayLayout.Bands(0), StFileName)

        StFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\UserDataGrid") & "GridDbGroupeToAlias.xml"
        CsGridSerialize.GridColumnSerialize(GridDbGroupeToAlias.DisplayLayout.Bands(0), StFileName)

        StFileName = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\UserDataGrid") & "GridDwgGroupeToAlias.xml"
        CsGridSerialize.GridColumnSerialize(GridDwgGroupeToAlias.DisplayLayout.Bands(0), StFileName)
    End Sub

    ''' <summary>
    ''' Restores one band from a layout file written by SaveGridsColumnsState. A missing file leaves
    ''' the band untouched. A Nothing list from deserialization also changes nothing. Only Hidden
    ''' and Width are applied, so column order stays as designed. Any exception is shown in a
    ''' message box and swallowed, leaving the columns handled before the error already changed.
    ''' </summary>
    Private Sub LoadGridsColumnsState(ByVal Band As UltraGridBand, ByVal XmlFileName As String)
        Dim StFile As String

        'On récupère les Propiétés des colonnes de la grille  (Visible, enabled, Ordre)
        Try
            StFile = CsFileFolder.AddDirSep(CsFileFolder.GetAppPath & "\UserDataGrid") & XmlFileName
            If (System.IO.File.Exists(StFile) = True) Then
                'Charge les propriétés des Columns de la grille (Position, Visibilité, Taille) 
                Dim LItemProp As List(Of ItemPropColumn)
                LItemProp = CsGridSerialize.GridColumnDeSerialize(StFile)

                If (LItemProp Is Nothing = False) Then
                    For Each ItemPropColumn As ItemPropColumn In LItemProp
                        Dim ColName As String = ItemPropColumn.ColumnName
                        ' Columns named in the file but no longer in the band (IndexOf returns -1)
                        ' are skipped, so an older file cannot break the load.
                        If (Band.Columns.IndexOf(ColName) <> -1) Then
                            With Band.Columns(ColName)
                                .Hidden = ItemPropColumn.ColumnHidden
                                .Width = ItemPropColumn.ColumnWidth
                            End With
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "LoadGridsColumnsState", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "GUI Properties"
    Public Property TabEnabled As Boolean
        Get
            ' Covers only the AliasDataBase tab; the drawing tab is driven by FormShowMode
            ' instead.
            Return Me.TabMain.Tabs("AliasDataBase").Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.TabMain.Tabs("AliasDataBase").Enabled = value
        End Set
    End Property

#End Region

#Region ".... Propriétés d'échange avec le Dessin          ...."

    Public Property FormShowMode As frmShowMode
        Get
            ' Read in Form_Shown for window placement, in SetValues for drawing tab visibility and
            ' in InitListesCadNorm to choose where drawing data comes from, so it must be set
            ' before the form is shown.
            Return m_FormShowMode
        End Get
        Set(ByVal Value As frmShowMode)
            m_FormShowMode = Value
        End Set
    End Property

    Public Property LineTypeName As String
        Get
            Return m_LineTypeName
        End Get
        Set(ByVal value As String)
            m_LineTypeName = value
        End Set
    End Property

    '----------------------------------------------------------
    ' Pour Initialiser les Layers : et Créer les styles de texte nécessaires
    Public Property LayerColl As LayerColl
        Get
            ' Returns the instance GetSelectedLayers clears and fills, so the host must assign a
            ' collection before a selection is read and then reads the result through it.
            Return m_LayerColl
        End Get
        Set(value As LayerColl)
            m_LayerColl = value
        End Set
    End Property

    Public Property OwnerIdent As String
        Get
            Return m_OwnerIdent
        End Get
        Set(ByVal value As String)
            m_OwnerIdent = value
        End Set
    End Property


    '**************************************************************************************************************
    ' Pour afficher ou non des message si on effectue des Changement d'Alias pour Blocks , Textes, et Calques
    ' (Alias, Block, Textes, ....) standardiser si Châssis est l'alias (Cal.CH) est utilsé comme 
    ' référence par tous les objets (BlocsCalqueres,Texte,Cotes,...)
    ' A la sortie changement d'Alias Châssis Factory=True
    Public Property ShowMsgChangeAlias As Boolean
        Get
            Return m_ShowMsgChangeAlias
        End Get
        Set(ByVal Value As Boolean)
            m_ShowMsgChangeAlias = Value
        End Set
    End Property

#End Region

#Region ".... Propriétés Globales                ...."

    '.... PréFixe des Layers Défini dans la Config Générale
    '....
    Public Property DefaultPreFixLayer As String
        Get
            Return m_DefaultPreFixLayer
        End Get
        Set(ByVal StPreFix As String)
            ' Updates the field and its text box only; a drawing prefix already stored keeps its
            ' value until DwgPreFixLayer is set again.
            m_DefaultPreFixLayer = StPreFix
            ChpDefaultPreFixLayer.Text = m_DefaultPreFixLayer
        End Set
    End Property

    '... Préfixe Utilisé dans le Dessin Actif
    '....
    '.... m_DwgPreFixLayer : Interne
    '.... DwgPreFixLayer   : Public

    Public Property DwgPreFixLayer As String
        Get
            Return m_DwgPreFixLayer
        End Get
        Set(ByVal StPreFix As String)
            ' An empty prefix falls back to the default, e.g. with DefaultPreFixLayer "X", setting
            ' "" stores "X" and shows it in the text box and the PrefixLayers panel. The default
            ' must therefore be assigned first.
            If (StPreFix = String.Empty) Then
                m_DwgPreFixLayer = m_DefaultPreFixLayer
            Else
                m_DwgPreFixLayer = StPreFix
            End If
            ChpDwgPrefixLayer.Text = m_DwgPreFixLayer
            StatusBar.Panels("PrefixLayers").Text = m_DwgPreFixLayer
        End Set
    End Property
    ' Pour Activer ce préfixe lors de la mise à jour des Loyers
    Public Property UsePreFixLayer As Boolean
        Get
            Return m_UsePreFixLayer
        End Get
        Set(ByVal Value As Boolean)
            ' The checkbox is set along with the field so GetRegValues, which assigns through this
            ' property, shows the stored state; the getter returns the field, while SetRegValues
            ' saves the checkbox.
            CkUsePrefixLayer.Checked = Value
            m_UsePreFixLayer = Value
        End Set
    End Property
    ' Pour Ajouter la Categorie lors de la creation des layers
    Public Property UseCatPreFixLayer As Boolean
        Get
            Return m_UseCatPreFixLayer
        End Get
        Set(ByVal Value As Boolean)
            ' Same pattern as UsePreFixLayer, mirroring the value into CkUseCategoriePrefix.
            CkUseCategoriePrefix.Checked = Value
            m_UseCatPreFixLayer = Value
        End Set
    End Property

    '.... Informations sur la DataBase
    '....
    Public Property VersionDataBase As String
        Get
            Return m_VersionDataBase
        End Get
        Set(ByVal StVersion As String)
            m_VersionDataBase = StVersion
        End Set
    End Property

    '.... Information sur les données
    '.... 
    Public Property DataType As sTypeDatas
        Set(ByVal Value As sTypeDatas)
            m_DataType = Value
        End Set
        Get
            Return m_DataType
        End Get
    End Property
    Public Property DataXmlFile As String
        Set(ByVal Value As String)
            m_DataXmlFile = Value
        End Set
        Get
            Return m_DataXmlFile
        End Get
    End Property

    Public Property DataSetDb As TelreNex.DsAcCadNorm
        Set(ByVal value As DsAcCadNorm)
            ' Assignment is delegated to LoadDbDatas, and the getter returns Ds_DbCadNorm rather
            ' than the value passed in, so callers read whatever LoadDbDatas left in that field.
            LoadDbDatas(value)
        End Set
        Get
            Return Ds_DbCadNorm
        End Get
    End Property

    Public Property DataSetDwg As TelreNex.DsAcCadNorm
        Set(ByVal value As DsAcCadNorm)
            ' Same split as DataSetDb: LoadDwgDatas receives the value and the getter returns
            ' Ds_DwgCadNorm.
            LoadDwgDatas(value)
        End Set
        Get
            Return Ds_DwgCadNorm
        End Get
    End Property

    Public Property DataConnection As OleDb.OleDbConnection
        Set(ByVal Value As OleDb.OleDbConnection)
            m_CnDatas = Value
        End Set
        Get
            Return m_CnDatas
        End Get
    End Property

    'Charges les valeurs de DsAcadCl1 dans les Listes GestCF et GestCFDwg
    '....
    Private Function InitListesCadNorm() As Boolean
        ' Both show modes enable the two tabs and select the drawing tab. The OpenMDI case loads
        ' drawing data through ReadXrecordDatas. The OpenForm case has no drawing to read, so the
        ' drawing data set is emptied. The drawing grids are then reloaded, the group controls
        ' enabled by content, the change flags reset and the drawing list label updated with its
        ' row count. Errors are reported and swallowed.
        Try

            Select Case m_FormShowMode
                Case frmShowMode.OpenMDI
                    Me.TabMain.Tabs("AliasDrawing").Enabled = True
                    Me.TabMain.Tabs("AliasDrawing").Selected = True
                    Me.TabMain.Tabs("AliasDataBase").Enabled = True

                    ReadXrecordDatas()
                Case frmShowMode.OpenForm
                    Me.TabMain.Tabs("AliasDrawing").Enabled = True
                    Me.TabMain.Tabs("AliasDrawing").Selected = True
                    Me.TabMain.Tabs("AliasDataBase").Enabled = True

                    Ds_DwgCadNorm.Clear()
                    ' AcceptChanges after Clear makes the empty state the baseline, so the removed
                    ' rows are not left as pending changes.
                    Ds_DwgCadNorm.AcceptChanges()

            End Select

            Me.GridDwgAlias.Rows.Refresh(RefreshRow.ReloadData)
            Me.LstDwgGroupe.Rows.Refresh(RefreshRow.ReloadData)
            Me.GridDwgGroupeToAlias.Rows.Refresh(RefreshRow.ReloadData)

            EnabledDwgList()
            EnabledDbList()

            'Flag d'indication de Modif de la DataBase
            DataDbChanged = False
            DataDwgChanged = False

            Me.LblDwgListAlias.Text = "Liste des noms de Calques/Alias/CadNorm enregistrés dans le dessin (" & Me.GridDwgAlias.Rows.Count.ToString & ")"

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation des Listes CadNorm !." & vbCrLf & ex.Message,
                            "SaveXrecodDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    Private Sub EnabledDwgList()
        ' With no group rows, the group list, the group-to-alias grid and its add and delete
        ' buttons are disabled together, and LimitToList follows the same switch; any group
        ' restores all of them.
        If (Ds_DwgCadNorm.CadNorm_Groupe.Count = 0) Then
            Me.LstDwgGroupe.Enabled = False
            Me.LstDwgGroupe.LimitToList = False
            Me.GridDwgGroupeToAlias.Enabled = False
            Me.BtnDwgDeleteAliasGroupe.Enabled = False
            Me.BtnDwgAddNewAliasGroupe.Enabled = False
        Else
            Me.LstDwgGroupe.Enabled = True
            Me.LstDwgGroupe.LimitToList = True
            Me.GridDwgGroupeToAlias.Enabled = True
            Me.BtnDwgDeleteAliasGroupe.Enabled = True
            Me.BtnDwgAddNewAliasGroupe.Enabled = True
        End If
    End Sub

    Private Sub EnabledDbList()
        ' The group-to-alias grid is reloaded before the count check, a step EnabledDwgList leaves
        ' to its callers.
        Me.GridDbGroupeToAlias.Rows.Refresh(RefreshRow.ReloadData)

        If (Ds_DbCadNorm.CadNorm_Groupe.Count = 0) Then
            Me.LstDbGroupe.Enabled = False
            Me.LstDbGroupe.LimitToList = False
            Me.GridDbGroupeToAlias.Enabled = False
            Me.BtnDbDeleteAliasGroupe.Enabled = False
            Me.BtnDbAddNewAliasGroupe.Enabled = False
        Else
            Me.LstDbGroupe.Enabled = True
            Me.LstDbGroupe.LimitToList = True
            Me.GridDbGroupeToAlias.Enabled = True
            Me.BtnDbDeleteAliasGroupe.Enabled = True
            Me.BtnDbAddNewAliasGroupe.Enabled = True
        End If
    End Sub
#End Region

#Region ".... Gestion des Préference de la Forme ...."

    Private Sub SetValues()
        Me.ChpImportePath.Text = m_ImportePath
        Me.ChpImporteFile.Text = m_ImporteFile

        ' The import button is enabled only if the file exists at the path joined with AddDirSep,
        ' e.g. the defaults give the CadNorm folder under the application path plus
        ' AliasCadNorm.cdm.
        Me.BtnImporte.Enabled = System.IO.File.Exists(CsFileFolder.AddDirSep(m_ImportePath) & m_ImporteFile)

        ' The drawing tab is shown only in MDI mode, where a drawing is attached.
        Me.TabMain.Tabs("AliasDrawing").Visible = (m_FormShowMode = frmShowMode.OpenMDI)

    End Sub

    ''' <summary>
    ''' Reads the form state from HKEY_CURRENT_USER under SSCADNORM, the same key SetRegValues and
    ''' Form_Closing write. Each read supplies a default for a missing value: window size falls back
    ''' to MinimumSize, TypeCadNorm to 1, the import path to a CadNorm folder under the application
    ''' path and the category filter to "*". It also fills the option groups and prefix controls
    ''' directly, so it must run after the controls exist, as in Form_Shown.
    ''' </summary>
    Private Sub GetRegValues()
        '... Recuperation des informations de Position de la fenêtre en cours de la base de registre
        '....
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Width", Me.MinimumSize.Width, False)
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Height", Me.MinimumSize.Height, False)

        '... Information de la Forme
        '....
        m_DbGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DbGroupeName", "", False)
        m_DwgGroupeName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DwgGroupeName", "", False)

        m_DefDwgPreFixAlias = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixAlias", String.Empty, False)
        m_DefDwgPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixLayer", String.Empty, False)
        m_DefDwgPreFixCadNorm = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixCadNorm", String.Empty, False)

        m_DefDbPreFixAlias = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixAlias", String.Empty, False)
        m_DefDbPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixLayer", String.Empty, False)
        m_DefDbPreFixCadNorm = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixCadNorm", String.Empty, False)
        m_DefDbCategorie = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbCategorie", String.Empty, False)

        m_TypeCadNorm = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "TypeCadNorm", 1, False)


        '... Information sur les Fichier de données
        '....
        m_ImportePath = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefImportePath", CsFileFolder.AddDirSep(CsFileFolder.GetAppPath) & "CadNorm", False)
        m_ImporteFile = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefImporteFile", "AliasCadNorm.cdm", False)

        '... Information sur la forme
        '....
        OptImporte.CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptImporte", 0, False)
        OptImporteMode.CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptImporteMode", 1, False)
        OptExporteToDwg.CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExporteToDwg", 1, False)
        m_FilterCategorie = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "FiltreCategorie", "*", False)
        ' The stored filter is applied at once, so the grids open filtered as they were left.
        SelectFiltreCategorie(m_FilterCategorie)

        ' Assigned through the properties so the checkboxes follow the stored values.
        UseCatPreFixLayer = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", False)
        UsePreFixLayer = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", False)
        m_DefaultPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
        Me.ChpDefaultPreFixLayer.Text = m_DefaultPreFixLayer

        ' A drawing prefix already set by the host through DwgPreFixLayer is kept; only an empty
        ' one takes the default just read.
        If (m_DwgPreFixLayer = String.Empty) Then
            m_DwgPreFixLayer = m_DefaultPreFixLayer
        End If

        Me.ChpDwgPrefixLayer.Text = m_DwgPreFixLayer
        StatusBar.Panels("PrefixLayers").Text = m_DwgPreFixLayer


    End Sub

    ''' <summary>
    ''' Writes back the keys GetRegValues reads, taking each value from its control rather than from
    ''' the fields, so what the user last typed is what is restored. It also raises SetDwgVariable
    ''' with the drawing prefix text, leaving its storage to the handler, and saves the grid layouts
    ''' last.
    ''' </summary>
    Private Sub SetRegValues()
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DwgGroupeName", Me.LstDwgGroupe.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DbGroupeName", Me.LstDbGroupe.Text, False)

        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixAlias", Me.ChpDbDefPrefixAlias.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixLayer", Me.ChpDbDefPrefixLayer.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbPreFixCadNorm", Me.ChpDbDefPrefixCadNorm.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDbCategorie", Me.ChpDbDefCategorie.Text, False)

        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixAlias", Me.ChpDwgDefPrefixAlias.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixLayer", Me.ChpDwgDefPrefixLayer.Text, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefDwgPreFixCadNorm", Me.ChpDwgDefPrefixCadNorm.Text, False)

        '...  Je ne comprend pas pourquoi j'enregistre la position de la fenêtre en cours, alors que les evenements et
        '...  et Changement de Window font tous leurs travaux !!
        '....
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Width", Me.Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "Height", Me.Height, False)
        '... Information sur la forme
        '....
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptImporte", OptImporte.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptImporteMode", OptImporteMode.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "OptExporteToDwg", OptExporteToDwg.CheckedIndex, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "FiltreCategorie", Me.CbFiltreCategorie.Text, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UseCatPreFixLayer", CkUseCategoriePrefix.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "UsePreFixLayer", CkUsePrefixLayer.Checked, False)
        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCADNORM", "DefaultPreFixLayer", ChpDefaultPreFixLayer.Text, False)

        'Variables Géré Dans le Dessin CalriBexCadDrawing!CadDrawing
        RaiseEvent SetDwgVariable(Me, ChpDwgPrefixLayer.Text)


        SaveGridsColumnsState()

    End Sub

#End Region


#Region ".... Couches sélectionnées ...."

    ''' <summary>
    ''' Rebuilds m_LayerColl from the rows selected in the given grid, in selection order. The
    ''' collection is cleared first, so an empty grid or no selection leaves it empty, and
    ''' m_LayerColl must not be Nothing. Each cell is converted with CShort, CBool, CInt or CStr, so
    ''' a DBNull or non-convertible value throws, and nothing here catches it.
    ''' </summary>
    Private Sub GetSelectedLayers(ByVal Grid As UltraGrid)
        m_LayerColl.Clear()
        If (Grid.Rows.Count > 0) Then

            Dim Row As UltraGridRow
            ' Only selected rows are copied, not every row in the grid.
            For Each Row In Grid.Selected.Rows
                Dim ObjItem As New MelviBex.LayerItem()

                ObjItem.LayerName = Row.Cells("LayerName").Value.ToString
                ObjItem.ColorIndex = CShort(Row.Cells("ColorIndex").Value)
                ObjItem.Freeze = CBool(Row.Cells("Freeze").Value)
                ObjItem.LayerOn = CBool(Row.Cells("LayerOn").Value)
                ObjItem.Lock = CBool(Row.Cells("Lock").Value)
                ObjItem.LineType = CStr(Row.Cells("LineType").Value)
                ObjItem.LineWeight = CInt(Row.Cells("LineWeight").Value)

                m_LayerColl.add(ObjItem)
            Next
        End If
    End Sub

#End Region


End Class
