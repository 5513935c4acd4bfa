Option Compare Text
Imports MelviBex
''' <summary>
''' Dialog that checks a target and a source database and lets the user tick categories on the
''' Options tab. It copies each category table by table through CsImportData, then writes the copied
''' tables only after the user confirms. Every status update lands on the row added last to
''' LvwStatus.
''' </summary>
Public Class CFImportDatas

    Private m_DsSource As New DataSet
    Private m_DbSourceName As String = String.Empty
    Private m_DbCibleName As String = String.Empty
    Private m_DbSourceVersion As String = String.Empty
    Private m_DbCibleVersion As String = String.Empty
    Private m_DbSourceDataOleDbConnection As CsDatasOleDbConnection
    Private m_DbCibleDataOleDbConnection As CsDatasOleDbConnection

    ''' <summary>
    ''' Feeds both the option rows built in InitOptions and the loop in Import. When it is Nothing,
    ''' no option row is built and Import copies nothing.
    ''' </summary>
    Private m_ImportColl As ImportColl
    ''' <summary>
    ''' Only the setter touches the check box. Import reads the check box, not this field.
    ''' </summary>
    Private m_ImportAlls As Boolean

    ''' <summary>
    ''' Holds the result of the last database check. Shown and BtnDatasource_Click use it to choose
    ''' which button state to show.
    ''' </summary>
    Private m_iResult As ImportDataResult
    ''' <summary>
    ''' Set by the Stop button during the DoEvents calls of the status methods. Every sub-table step
    ''' tests it, and only the next Import click clears it.
    ''' </summary>
    Private m_StopImport As Boolean

    ''' <summary>
    ''' Always the row added last by AddItem. SetItem and both SetSubItem overloads write into it,
    ''' so status text and counts land on the newest row.
    ''' </summary>
    Private m_Item As Infragistics.Win.UltraWinListView.UltraListViewItem
    Private m_SubItemArray As Infragistics.Win.UltraWinListView.UltraListViewSubItem()

    ''' <summary>
    ''' Its events drive the progress bar and the count columns of the current row.
    ''' </summary>
    Private WithEvents ImportObj As CsImportData
    ' Variable pour la mise à jour des données
    Private gResultUpdateClient As Boolean
    ''' <summary>
    ''' Group flags (gResult...) record whether every table of a category imported with Success, and
    ''' they decide which Update method runs. Per-table import results decide which single tables
    ''' are saved. All of these are class fields. Import clears the group flags at the start of each
    ''' run, and the per-table results keep their values from one run to the next in the same dialog.
    ''' </summary>
    Private iResultImpComClient, iResultImpComContact, iResultImpComObjet As ImportDataResult
    Private iResultUpdateComClient, iResultUpdateComContact, iResultUpdateComObjet As Boolean
    Private gResultUpdateMateriel As Boolean
    Private iResultImpMatEntête, iResultImpMatReference, iResultImpMatMateriel, iResultImpMatPrefabrication, iResultImpMatDebitage As ImportDataResult
    Private iResultUpdateMatEntête, iResultUpdateMatReference, iResultUpdateMatMateriel, iResultUpdateMatPrefabrication, iResultUpdateMatDebitage As Boolean
    Private gResultUpdateInsert As Boolean
    Private iResultImpInsMateriel, iResultImpInsType, iResultImpInsTypeSymbole As ImportDataResult
    Private iResultUpdateInsMateriel, iResultUpdateInsType, iResultUpdateInsTypeSymbole As Boolean
    Private gResultUpdateOptInsert As Boolean
    Private iResultImpInsOptMateriel, iResultImpInsOptType, iResultImpInsOptTypeSymbole As ImportDataResult
    Private iResultUpdateInsOptMateriel, iResultUpdateInsOptType, iResultUpdateInsOptTypeSymbole As Boolean
    Private gResultUpdateInsReference As Boolean
    Private iResultImpInsReferenceArticle, iResultImpInsOptListInsert As ImportDataResult
    Private iResultUpdateInsReferenceArticle, iResultUpdateInsOptListInsert As Boolean
    Private gResultUpdateCotes As Boolean
    Private iResultImpmCsl_Cotes, iResultImpmRad_Cotes As ImportDataResult
    Private iResultUpdatemCsl_Cotes, iResultUpdatemRad_Cotes As Boolean
    Private gResultUpdateLayerIsol As Boolean
    Private iResultImpLayersGrpIsol, iResultImpLayersNameIsol As ImportDataResult
    Private iResultUpdateLayersGrpIsol, iResultUpdateLayersNameIsol As Boolean
    Private gResultUpdateLayersConvert As Boolean
    Private iResultImpLyConvert_Model, iResultImpLyConvert As ImportDataResult
    Private iResultUpdateLyConvert_Model, iResultUpdateLyConvert As Boolean
    Private gResultUpdateCadNorm As Boolean
    Private iResultImpCadNorm_Groupe_Alias, iResultImpCadNorm_Groupe, iResultImpCadNorm_Alias, iResultImpCadNorm_Categorie As ImportDataResult
    Private iResultUpdateCadNorm_Groupe_Alias, iResultUpdateCadNorm_Groupe, iResultUpdateCadNorm_Alias, iResultUpdateCadNorm_Categorie As Boolean
    Private gResultUpdatePrpObjets As Boolean
    Private iResultImpPrpObjetsTypes, iResultImpPrpObjetType, iResultImpPrpCalibrage As ImportDataResult
    Private iResultUpdatePrpObjetsTypes, iResultUpdatePrpObjetType, iResultUpdatePrpCalibrage As Boolean
    Private gResultUpdatePrpObjetsEU As Boolean
    Private iResultImpPrp_EuTpe, iResultImpPrp_EuTpeManchon, iResultImpPrp_EuTpeUnion, iResultImpPrp_EuTpeSilent As ImportDataResult
    Private iResultImpPrp_EuTpeSilentManchon, iResultImpPrp_EuTpeSilentUnion As ImportDataResult
    Private iResultUpdatePrp_EuTpe, iResultUpdatePrp_EuTpeManchon, iResultUpdatePrp_EuTpeUnion, iResultUpdatePrp_EuTpeSilent As Boolean
    Private iResultUpdatePrp_EuTpeSilentManchon, iResultUpdatePrp_EuTpeSilentUnion As Boolean
    ''' <summary>
    ''' NbToUpdate counts tables whose import ended with Success or NotDataSource. NbUpdated counts
    ''' save attempts, passed or failed. Both set the save-phase progress bar.
    ''' </summary>
    Private NbToUpdate, NbUpdated As Integer

    Public Property ImportColl() As ImportColl
        Get
            Return m_ImportColl
        End Get
        Set(ByVal value As ImportColl)
            m_ImportColl = value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the field and the check box in step. A later click on the box changes only
    ''' the box, and the getter still returns the field.
    ''' </summary>
    Public Property ImportAlls() As Boolean
        Get
            Return m_ImportAlls
        End Get
        Set(ByVal value As Boolean)
            m_ImportAlls = value
            OptImportsAlls.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' A name set here before the dialog is shown is kept, since GetRegValues reads the registry
    ''' only when the field is empty.
    ''' </summary>
    Public Property DbSourceName() As String
        Get
            Return m_DbSourceName
        End Get
        Set(ByVal value As String)
            m_DbSourceName = value
        End Set
    End Property

    Public Property DbCibleName() As String
        Get
            Return m_DbCibleName
        End Get
        Set(ByVal value As String)
            m_DbCibleName = value
        End Set
    End Property

    ''' <summary>
    ''' Replaced by CtrlOleDbSource each time the source is checked, so read it only after the
    ''' checks.
    ''' </summary>
    Public Property DbSourceDataOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_DbSourceDataOleDbConnection
        End Get
        Set(ByVal value As CsDatasOleDbConnection)
            m_DbSourceDataOleDbConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Replaced by CtrlOleDbCible each time the dialog is shown.
    ''' </summary>
    Public Property DbCibleDataOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_DbCibleDataOleDbConnection
        End Get
        Set(ByVal value As CsDatasOleDbConnection)
            m_DbCibleDataOleDbConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Stays empty until a source passes CtrlOleDbSource. Import passes it on and uses it to decide
    ''' whether dimensions are copied.
    ''' </summary>
    Public ReadOnly Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
    End Property

    Public ReadOnly Property DbCibleVersion() As String
        Get
            Return m_DbCibleVersion
        End Get
    End Property

    ''' <summary>
    ''' Writing here sends the following SetItem and SetSubItem calls to another row, until the next
    ''' AddItem.
    ''' </summary>
    Public Property Item() As Infragistics.Win.UltraWinListView.UltraListViewItem
        Get
            Return m_Item
        End Get
        Set(ByVal value As Infragistics.Win.UltraWinListView.UltraListViewItem)
            m_Item = value
        End Set
    End Property

    Public Property DsSource() As DataSet
        Get
            Return m_DsSource
        End Get

        Set(ByVal value As DataSet)
            m_DsSource = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui sauvegarde les points de menu FileSource, FileCible dans le Registre
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetRegValues()
        ' A path is stored and taken over only when its file exists, so a missing or emptied path
        ' never replaces the last good value in the registry.
        If IO.File.Exists(ChpDatasource.Text) = True Then
            CsRegistre.SetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataSource", ChpDatasource.Text, False)
            m_DbSourceName = ChpDatasource.Text
        End If
        If IO.File.Exists(ChpDataCible.Text) = True Then
            CsRegistre.SetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataCible", ChpDataCible.Text, False)
            m_DbCibleName = ChpDataCible.Text
        End If
        ' The size is stored on every OK, whatever the path checks gave.
        CsRegistre.SetRegDWORD(RegRootKey.RegUser, "SSIMPORTDATAS", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.RegUser, "SSIMPORTDATAS", "Width", Me.Width, False)
    End Sub

    ''' <summary>
    ''' Fonction qui récupère les points de menu FileSource et FileCible dans le Registre
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetRegValues()
        ' The defaults of 400 by 520 are below the MinimumSize of 550 by 450, so on a first run
        ' the form opens at 550 wide and 450 high.
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.RegUser, "SSIMPORTDATAS", "Height", 400, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.RegUser, "SSIMPORTDATAS", "Width", 520, False)
        Dim iAppVersion As Integer = CsFileFolder.GetAppVersion(sVersion.Major)
        Dim rAppVersion As Integer = CsFileFolder.GetAppVersion(sVersion.Release)
        ' Both parts are tested, since And evaluates both sides. Major 2024 with release 9 gives
        ' Backup\SELREVEL.mdb as the source default. Major 2024 with release 10, major 2023 with
        ' release 12, or any major above 2024 gives Backup\SELREVEL.accdb.
        If iAppVersion <= 2024 And rAppVersion < 10 Then
            ' The registry is read only for an empty name, so a name set through DbSourceName
            ' before the dialog is shown wins.
            If m_DbSourceName = "" Then
                m_DbSourceName = CsRegistre.GetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataSource",
                                                     System.IO.Path.Combine(CsFileFolder.GetDataPath(), "Backup", "SELREVEL.mdb"), False)
            End If
            If m_DbCibleName = "" Then
                ' The target default is SELREVEL.accdb in the data folder in both branches. Only the
                ' source default changes.
                m_DbCibleName = CsRegistre.GetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataCible",
                                                    System.IO.Path.Combine(CsFileFolder.GetDataPath(), "SELREVEL.accdb"), False)
            End If
        Else
            If m_DbSourceName = "" Then
                m_DbSourceName = CsRegistre.GetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataSource",
                                                     System.IO.Path.Combine(CsFileFolder.GetDataPath(), "Backup", "SELREVEL.accdb"), False)
            End If
            If m_DbCibleName = "" Then
                m_DbCibleName = CsRegistre.GetRegSZ(RegRootKey.RegUser, "SSIMPORTDATAS", "DataCible",
                                                    System.IO.Path.Combine(CsFileFolder.GetDataPath(), "SELREVEL.accdb"), False)
            End If
        End If
        ' Both boxes are read-only and change only through code. SetRegValues reads them back on
        ' OK.
        ChpDatasource.Text = m_DbSourceName
        ChpDataCible.Text = m_DbCibleName
    End Sub

    ''' <summary>
    ''' Initialisation de la FORM après Chargement
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' 06/02/09	Modify 
    ''' </history>
    Private Sub CFdlgImport_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Récupération des Points de menu FileSource et FileCible
        GetRegValues()
        ' Initialisation des options de l'importation
        InitOptions()
        ' Initialisation des points de menu a l'importation
        ItemsClear()
        LvwStatus.Enabled = True
        ' Import takes the place of Stop. The flag methods show one and hide the other, so only
        ' one button sits on that spot at a time.
        BtnImport.Location = BtnStop.Location
        ' Initialisation de la longeur de la colonne de libellés
        LvwStatus.SubItemColumns("Status").Width = 75
        ' With the designer widths, a 550-pixel form gives 550 - 75 - 65 - 70 - 35 = 305 pixels
        ' for the step text.
        LvwStatus.MainColumn.Width = Me.Width - LvwStatus.SubItemColumns("Status").Width - LvwStatus.SubItemColumns("NbItems").Width - LvwStatus.SubItemColumns("NbAdd").Width - 35

        ' The bar moves through 0, 33, 66 and 100 across the two checks as a simple step count.
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        ' The target is checked first because CtrlBaseSource compares the source path with
        ' m_DbCibleDataOleDbConnection.DataBaseName, and that connection must already exist.
        m_iResult = CtrlOleDbCible()
        ProgressBar.Value = 33
        ProgressBar.Refresh()
        ' A failed target check skips the source check entirely and leaves the dialog in its
        ' source-picking state.
        If m_iResult = ImportDataResult.Success Then
            ' Recherche la base de donnée SELREVEL
            m_iResult = CtrlBaseSource()
            ProgressBar.Value = 66
            ProgressBar.Refresh()
            If m_iResult <> ImportDataResult.Success Then
                '  Initialisation des Flags pour la recherche de la base 
                SetFlagsGetDbSource(True)
                '  Mise à jour du Status Bar
                SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
            Else
                ' Initialisation des Flags pour la procédure d'importation
                SetFlagsImport(True)
                ' The dialog now waits for a button, and nothing is copied before Import is
                ' clicked.
                AddItem("Pressez Import ou Annuler", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
            End If
        Else
            '  Initialisation des Flags pour la recherche de la base 
            SetFlagsGetDbSource(True)
            '  Mise à jour du Status Bar
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
        End If
        ProgressBar.Value = 100
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' Recherche de la base de donnée SELREVEL.mdb 
    ''' </summary>
    ''' <returns>Retour un enumérateur de ImportDataResult</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 06/02/09	Modify 
    ''' </history>
    Private Function CtrlBaseSource() As ImportDataResult
        ' Stays ErrorDatasource on every early exit. Only the path handed to CtrlOleDbSource can
        ' yield another result.
        Dim iResult As ImportDataResult = ImportDataResult.ErrorDatasource
        AddItem("Recherche la base Source...", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
        ' Tests run in this order: empty name, missing file, same file as the target. Each failure
        ' shows its own message, marks the row as an error and re-enables source picking.
        If m_DbSourceName <> "" Then
            If IO.File.Exists(m_DbSourceName) = True Then
                ' Option Compare Text makes this test ignore letter case, so two spellings of one
                ' path that differ only in case count as the same file.
                If m_DbSourceName = m_DbCibleDataOleDbConnection.DataBaseName Then
                    MessageBox.Show("La base de donnée source ne peut pas être la même que la Cible !.", "Erreur de base de donnée",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
                    SetFlagsGetDbSource(True)
                    ProgressBar.Value = 0
                    ProgressBar.Refresh()
                Else
                    ' The search row is closed before CtrlOleDbSource adds its own rows.
                    SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
                    iResult = CtrlOleDbSource()
                End If
            Else
                MessageBox.Show("la base de donnée <" & m_DbSourceName & "> n'existe pas !.", "Erreur de base de donnée",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
                SetFlagsGetDbSource(True)
                ProgressBar.Value = 0
                ProgressBar.Refresh()
            End If
        Else
            MessageBox.Show("Le Nom de la base de donnée ne peut pas être Vide !.", "Erreur de base de donnée",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
            SetFlagsGetDbSource(True)
            ProgressBar.Value = 0
            ProgressBar.Refresh()
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Gestion de l'Import des données,
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles BtnOk.Click, BtnAnnuler.Click, BtnStop.Click, BtnImport.Click
        ' Declaration Variable
        Dim iResult As ImportDataResult
        Dim Btn As Infragistics.Win.Misc.UltraButton
        ' Controle d'affectation de l'objet Sender
        Btn = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
        ' Initialisation de la ProgressBar
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ' Dark grey is the normal fill. Import switches to orange for the save phase, and this
        ' restores the grey.
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()
        ' Dispatch is by control Name, compared without case. Renaming a button in the designer
        ' needs the matching Case changed.
        Select Case Btn.Name
            Case Is = "BtnOk"
                ' Sauvgarde des points de menu FileSource, FileCible et Option
                SetRegValues()
                ' OK stores the paths and size before closing.
                Me.Close()
            Case Is = "BtnAnnuler"
                ' Annuler closes without storing anything.
                Me.Close()
            Case Is = "BtnStop"
                ' This branch can run while Import is still working, because the status methods
                ' call Application.DoEvents. The form flag stops the steps between tables, and the
                ' same request is handed to ImportObj.
                m_StopImport = True
                If Not ImportObj Is Nothing Then ImportObj.StopImport = True
            Case Is = "BtnImport"
                '  Change le focus du TabControlle
                Tab.Tabs(0).Selected = True
                '  Update Messages
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
                ' A stopped run leaves both stop flags set. Without clearing them here, every step
                ' of the new run would be skipped at once. The old status rows are also cleared.
                If m_StopImport = True Then
                    m_StopImport = False
                    If Not ImportObj Is Nothing Then ImportObj.StopImport = False
                    ItemsClear()
                End If
                '  Donne une réponse aux événements
                Application.DoEvents()
                '  Update Message
                AddItem("Importation", "", CType(ImageList.Images(5), System.Drawing.Bitmap))
                '  Import les données
                iResult = Import(m_ImportColl, True)
                '  Controle si Import à été Annulé
                If m_StopImport = True Then
                    '  Update Messages
                    SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
                    AddItem("Importation Stoppé", "", CType(ImageList.Images("Ctrl_Stop"), System.Drawing.Bitmap))
                    ' Réactive la sélection de la Base DataSource
                    SetFlagsGetDbSource(True)
                    ' SetFlagsGetDbSource(True) disables Import, so it is enabled again here to
                    ' allow a new run with the same source or another one.
                    BtnImport.Enabled = True
                Else
                    '  Update Message
                    AddItem("Importation Terminé", "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                    ' Only Success locks the dialog to OK. Success is also the result when the
                    ' user declined the save.
                    If iResult = ImportDataResult.Success Then
                        SetEndImport()
                    ElseIf iResult = ImportDataResult.ErrorDbIdems Then
                        ' Lets the user pick another source after this result.
                        SetFlagsGetDbSource(True)
                    End If
                End If
        End Select
        ' Initialisation de la ProgressBar
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' Getion d'Ouverture de la dataBase Source 
    ''' </summary>
    ''' <param name="sender">Object Dialog</param>
    ''' <param name="e">Evènement Dialog</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub BtnDatasource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDatasource.Click
        Dim FindFile As String
        Dim InitDir As String = CsFileFolder.GetDataPath()
        Dim dlgFile As New OpenFileDialog
        ' The file dialog starts in the folder of the current source path, or in the data folder
        ' when none is set. RestoreDirectory puts the working directory back afterwards.
        If ChpDatasource.Text <> "" Then
            InitDir = IO.Path.GetDirectoryName(ChpDatasource.Text)
        Else
            InitDir = CsFileFolder.GetDataPath()
        End If
        FindFile = "DataBase Files (*.accdb|*.accdb|All files (*.*)|*.*"
        ' Efface le contenu du StatusBar
        ItemsClear()
        ' Initialisation de la ProgressBar
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        AddItem("Recherche une base de donnée SELREVEL...", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
        With dlgFile
            .InitialDirectory = InitDir
            .Filter = FindFile
            .FilterIndex = 1
            .RestoreDirectory = True
            Dim rResult As System.Windows.Forms.DialogResult = .ShowDialog()
            ' Update action terminé
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
            ' On cancel only the search row is closed, and the buttons and source stay as they
            ' were.
            If rResult = Windows.Forms.DialogResult.OK Then
                ' The chosen file replaces the source name before CtrlBaseSource checks it.
                m_DbSourceName = .FileName
                ' Recherche la base de donnée SELREVEL
                m_iResult = CtrlBaseSource()
                ProgressBar.Value = 66
                ProgressBar.Refresh()
                If m_iResult <> ImportDataResult.Success Then
                    '  Initialisation des Flags pour la recherche de la base 
                    SetFlagsGetDbSource(True)
                    '  Mise à jour du Status Bar
                    SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
                Else
                    ' CtrlOleDbSource has already written this name, and this keeps the box in
                    ' step on the success path.
                    ChpDatasource.Text = m_DbSourceName
                    ' Initialisation des Flags pour la procédure d'importation
                    SetFlagsImport(True)
                    AddItem("Pressez Import ou Annuler", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fonction d'événement durant le temps d'importation d'une ligne
    ''' </summary>
    ''' <param name="RowsAdd"></param>
    ''' <remarks>
    '''     13/01/09    Mise à jour de la procedure
    '''     02/02/09    Modify variable RowsAdd
    ''' </remarks>
    Private Sub ImportObj_DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer) Handles ImportObj.DataRowAdd
        ' Values at or above Maximum are skipped, so the bar stops one step short of full until
        ' EndImport resets it. With a Maximum of 200 the highest value shown is 199.
        If RowsCount < ProgressBar.Maximum Then ProgressBar.Value = RowsCount
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' Fonction d'événemnt à la fin d'une importation
    ''' </summary>
    ''' <param name="Sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ImportObj_EndImport(ByVal Sender As Object, ByVal e As ImportDataEndEventArgs) Handles ImportObj.EndImport
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        ' Counts go to the newest row, which is the table's "en cours" row, since each Import
        ' method adds that row just before its call.
        SetSubItem("NbItems", e.RowsCount.ToString())
        SetSubItem("NbAdd", e.RowsAdd.ToString())
        LvwStatus.Update()
        LvwStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Fonction d'event pour la préparation d'une importation
    ''' </summary>
    ''' <param name="RowsCount"></param>
    ''' <remarks></remarks>
    Private Sub ImportObj_StartImport(ByVal RowsCount As Integer) Handles ImportObj.StartImport
        ' Initialisation de la ProgressBar
        ProgressBar.Minimum = 0
        ' The bar range is set per table, and a table with zero rows gives a Maximum of zero.
        ProgressBar.Maximum = RowsCount
        ProgressBar.Value = 0
        ' Both count columns of the table's row start at 0.
        SetSubItem("NbItems", "0")
        SetSubItem("NbAdd", "0")
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' Importation des données de la base de donnée SELREVEL
    ''' </summary>
    ''' <param name="ImportColl">Collection des données a importer</param>
    ''' <param name="ShowMessage"></param>
    ''' <returns></returns>
    ''' <remarks>
    '''  13/01/09    Création de la procedure
    '''  05/02/09    Modification Module: Gestion Variable, 
    '''              Test controle type à importer
    '''             Module Cotes: Ajout de la condition de téléchargement de la table
    '''  06/02/09    Modification module cadnorm
    '''  06/11/09    Modification chargemnt des données pour la base 2009.02.00
    ''' </remarks>
    Public Function Import(ByVal ImportColl As ImportColl, ByVal ShowMessage As Boolean) As ImportDataResult
        ' Déclaration Variables
        Dim iResult As ImportDataResult = ImportDataResult.Success
        ' Controle la barre d'avancement
        NbToUpdate = 0
        ' Both counters start at zero on every run, and the save phase compares them.
        NbUpdated = 0
        ' Group flags start False on every run, so only categories imported in this run are saved.
        gResultUpdateClient = False
        gResultUpdateMateriel = False
        gResultUpdateInsert = False
        gResultUpdateInsReference = False
        gResultUpdateCotes = False
        gResultUpdateLayerIsol = False
        gResultUpdateLayersConvert = False
        gResultUpdateCadNorm = False
        gResultUpdatePrpObjets = False
        gResultUpdatePrpObjetsEU = False
        ' Initialisation de la collection d'importation
        m_ImportColl = ImportColl
        ' Mise à jour des Options d'import
        SetOptionsImport()
        ' Any exception from here on, including one from CsImportData or a save call, ends the run
        ' with ErrorImport, shows its message when ShowMessage is True and puts the buttons back
        ' to the ready state.
        Try
            ' Created on the first run and reused for later ones. Its stop flag is cleared in
            ' Btn_Click before a new run.
            If ImportObj Is Nothing Then ImportObj = New CsImportData
            With ImportObj
                ' Connections, names and versions are handed over on every run, so a source chosen
                ' after a stopped run is the one used.
                .DbSourceDataOleDbConnection = m_DbSourceDataOleDbConnection
                .DbCibleDataOleDbConnection = m_DbCibleDataOleDbConnection
                .DbSourceName = m_DbSourceName
                .DbCibleName = m_DbCibleName
                .DbSourceVersion = m_DbSourceVersion
                .DbCibleVersion = m_DbCibleVersion
                ' Reads the check box, not m_ImportAlls.
                .ImportAlls = OptImportsAlls.Checked
                ' Défini les flags de mise à jour pour l'importation
                SetFlagsStartImport(True)
                ' The UI was locked just before this. Only Stop stays active until Btn_Click sets
                ' the final state.
                If m_ImportColl IsNot Nothing Then
                    ' Initialisation des variables de résultat d'import des sous importations
                    Dim ImportType As String
                    Dim sDbSourceVersion As String
                    If m_ImportColl.Count > 0 Then
                        For Each Item As ImportItem In m_ImportColl
                            ' Categories run in the order of the collection, and unticked ones are
                            ' skipped. A Stop ends the loop at the next category. iResult changes
                            ' only in the Catch, which leaves the loop anyway.
                            If Item.ImportFlag = True AndAlso iResult = ImportDataResult.Success AndAlso Not m_StopImport Then
                                ImportType = Item.ImportName
                                ' Names are compared without case. A category whose name matches
                                ' no Case is skipped without adding a row.
                                Select Case ImportType
                                    Case Is = "Client"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateClient = ImportClients(ImportObj, ShowMessage)
                                    Case Is = "Materiel"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateMateriel = ImportMateriel(ImportObj, ShowMessage)
                                    Case Is = "Gestion Symbole"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateInsert = ImportInsert(ImportObj, ShowMessage)
                                    Case Is = "InsReference"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateInsReference = ImportInsReference(ImportObj, ShowMessage)
                                    Case Is = "Cotes"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        ' Dimensions are copied only from a source whose version
                                        ' is exactly 2009.03.00 or 2010.03.00. For any other
                                        ' version the category row is added, nothing is copied,
                                        ' and gResultUpdateCotes stays False.
                                        sDbSourceVersion = .DbSourceVersion
                                        Select Case sDbSourceVersion
                                            Case "2009.03.00", "2010.03.00"
                                                gResultUpdateCotes = ImportCotes(ImportObj, ShowMessage)
                                        End Select
                                    Case Is = "LayersIsol"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateLayerIsol = ImportLayersIsol(ImportObj, ShowMessage)
                                    Case Is = "LayersConvert"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateLayersConvert = ImportLayersConvert(ImportObj, ShowMessage)
                                    Case Is = "CadNorm"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdateCadNorm = ImportCadNorm(ImportObj, ShowMessage)
                                    Case Is = "PrpObjets"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdatePrpObjets = ImportPrpObjets(ImportObj, ShowMessage)
                                    Case Is = "PrpObjetsEU"
                                        AddItem(Item.ImportDésignation, "", CType(ImageList.Images("Ctrl_Info"), System.Drawing.Bitmap))
                                        gResultUpdatePrpObjetsEU = ImportPrpObjetsEU(ImportObj, ShowMessage)
                                End Select

                            End If
                        Next
                    End If
                    ' The save phase reuses the bar, and its range becomes the number of tables
                    ' ready to save.
                    With ProgressBar
                        ' Initialisation de la ProgressBar
                        .Value = 0
                        ' Example: three client tables all ending with Success give NbToUpdate 3,
                        ' and after UpdateClients NbUpdated is 3, so the bar is full. When no
                        ' table can be saved the range is 0 to 0.
                        .Maximum = NbToUpdate
                        .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)

                        AddItem("Sauvegarde les données", "", CType(ImageList.Images("Ctrl_db"), System.Drawing.Bitmap))

                        ' Nothing is saved unless the user answers Yes. A No still returns
                        ' Success, so Btn_Click treats the run as finished.
                        If MessageBox.Show("Voulez-vous sauvegarder les Data ?.", "Update Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            ' Initialisation de la ProgressBar
                            .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)
                            ' Mise à jour de la table Client
                            If gResultUpdateClient = True Then
                                ' A category is saved only when all of its tables imported with
                                ' Success. Inside it, each table is saved only when its own import
                                ' gave Success. NotDataSource tables therefore count in NbToUpdate
                                ' but are never saved.
                                UpdateClients(ImportObj, ShowMessage)
                            End If
                            ' The bar advances after each category, not after each table.
                            .Value = NbUpdated
                            ' Mise à jour des table de Materiel
                            If gResultUpdateMateriel = True Then
                                UpdateMateriel(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des tables d'insertion
                            If gResultUpdateInsert = True Then
                                UpdateInsert(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des tables d'insertion des symboles
                            If gResultUpdateInsReference = True Then
                                UpdateInsReference(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des tables des cotes
                            If gResultUpdateCotes = True Then
                                UpdateCotes(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des table des calques
                            If gResultUpdateLayerIsol = True Then
                                UpdateLayersIsol(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mis a jour des tables de convertisseurs de calques
                            If gResultUpdateLayersConvert = True Then
                                UpdateLayersConvert(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des table de Cadnorm
                            If gResultUpdateCadNorm = True Then
                                ' CadNorm tables are saved in the order Categorie, Alias, Groupe,
                                ' Groupe_Alias, which differs from the order they were imported
                                ' in.
                                UpdateCadNorm(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des tables des propriétés
                            If gResultUpdatePrpObjets = True Then
                                UpdatePrpObjets(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                            ' Mise à jour des tables de propriétées aprés
                            If gResultUpdatePrpObjetsEU = True Then
                                UpdatePrpObjetsEU(ImportObj, ShowMessage)
                            End If
                            .Value = NbUpdated
                        End If

                    End With
                End If
            End With
        Catch ex As Exception
            ' The message is shown when ShowMessage is True, the buttons return to the ready
            ' state, and Btn_Click still writes "Importation Terminé".
            iResult = ImportDataResult.ErrorImport
            If ShowMessage Then MessageBox.Show(ex.Message, "Erreur d'importation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            SetFlagsImport(True)
        End Try
        Return iResult
    End Function

    ''' <summary>
    ''' Mise à jour de la liste des clients utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportClients(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        ' Steps run in a fixed order. Each one first adds an "en cours" row, so SetImportItem and
        ' the count events write to that row.
        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Clients", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpComClient = .ImportComClient()
                ' Marks the row, and counts the table toward NbToUpdate when its result allows a
                ' save.
                SetImportItem(iResultImpComClient)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Contacts", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpComContact = .ImportComContact()
                SetImportItem(iResultImpComContact)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste Objets", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpComObjet = .ImportComObjet()
                SetImportItem(iResultImpComObjet)
            End If
        End With

        ' True only when all three results are Success. Otherwise the Function ends without Return
        ' and yields False. A table skipped by Stop keeps the result it held from an earlier run
        ' in this dialog.
        If iResultImpComClient = ImportDataResult.Success And iResultImpComContact = ImportDataResult.Success And iResultImpComObjet = ImportDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Mise à jour de la liste Materiel utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportMateriel(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Entêtes", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpMatEntête = .ImportMatEntête()
                SetImportItem(iResultImpMatEntête)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste des Références", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpMatReference = .ImportMatReference()
                SetImportItem(iResultImpMatReference)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpMatMateriel = .ImportMatMateriel()
                SetImportItem(iResultImpMatMateriel)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste Prefabrication", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpMatPrefabrication = .ImportMatPrefabrication()
                SetImportItem(iResultImpMatPrefabrication)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste de débitage", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpMatDebitage = .ImportMatDebitage()
                SetImportItem(iResultImpMatDebitage)
            End If


        End With
        ' Same rule over the five material tables: all must be Success, otherwise the result is
        ' False.
        If iResultImpMatEntête = ImportDataResult.Success And iResultImpMatReference = ImportDataResult.Success And iResultImpMatMateriel = ImportDataResult.Success And
            iResultImpMatPrefabrication = ImportDataResult.Success And iResultImpMatDebitage = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour de la liste Materiel utilisées dans le programme.
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages à l'utilisateur</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportInsert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        ' Import order is Materiel and its options, then Type and its options, then TypeSymbole
        ' and its options. Each options table follows its own list.
        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpInsMateriel = .ImportInsMateriel()
                SetImportItem(iResultImpInsMateriel)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Options de la liste Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpInsOptMateriel = .ImportInsOptMateriel()
                SetImportItem(iResultImpInsOptMateriel)
            End If
            If m_StopImport = False Then
                AddItem("Importation de la liste de Types", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpInsType = .ImportInsType()
                SetImportItem(iResultImpInsType)
            End If
            If m_StopImport = False Then
                AddItem("Importation des Options de la liste de Types", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpInsOptType = .ImportInsOptType()
                SetImportItem(iResultImpInsOptType)
            End If


            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste de Types Symboles", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpInsTypeSymbole = .ImportInsTypeSymbole()
                SetImportItem(iResultImpInsTypeSymbole)
            End If
            If m_StopImport = False Then
                AddItem("Importation des Options de la liste des Types Symboles", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpInsOptTypeSymbole = .ImportInsOptTypeSymbole()
                SetImportItem(iResultImpInsOptTypeSymbole)
            End If
        End With

        ' All six results must be Success for UpdateInsert to run.
        If iResultImpInsMateriel = ImportDataResult.Success And iResultImpInsOptMateriel = ImportDataResult.Success And iResultImpInsOptType = ImportDataResult.Success And iResultImpInsType = ImportDataResult.Success And iResultImpInsTypeSymbole = ImportDataResult.Success And iResultImpInsOptTypeSymbole = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour des références de la liste Materiel utilisées dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages à l'utilisateur</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportInsReference(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                AddItem("Importation des Références d'Article de Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpInsReferenceArticle = .ImportInsReferenceArticle()
                SetImportItem(iResultImpInsReferenceArticle)
            End If
            If m_StopImport = False Then
                AddItem("Importation des Options d'insertion de Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpInsOptListInsert = .ImportInsOptListInsert()
                SetImportItem(iResultImpInsOptListInsert)
            End If
        End With

        ' Both symbol reference tables must be Success for UpdateInsReference to run.
        If iResultImpInsReferenceArticle = ImportDataResult.Success And iResultImpInsOptListInsert = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour de la liste des Cotes utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages à l'utilisateur</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportCotes(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Cotes Eléments", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpmCsl_Cotes = .ImportmCsl_Cotes()
                SetImportItem(iResultImpmCsl_Cotes)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Cotes Radiateurs", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpmRad_Cotes = .ImportmRad_Cotes()
                SetImportItem(iResultImpmRad_Cotes)
            End If
        End With

        ' Both dimension tables must be Success for UpdateCotes to run.
        If iResultImpmCsl_Cotes = ImportDataResult.Success And iResultImpmRad_Cotes = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour de la liste des Calques utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportLayersIsol(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des groupes d'isolements des Calques", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpLayersGrpIsol = .ImportLayersGrpIsol()
                SetImportItem(iResultImpLayersGrpIsol)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation du détail des groupes d'isolements des Calques", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpLayersNameIsol = .ImportLayersNameIsol()
                SetImportItem(iResultImpLayersNameIsol)
            End If
        End With

        ' Both layer isolation tables must be Success for UpdateLayersIsol to run.
        If iResultImpLayersGrpIsol = ImportDataResult.Success And iResultImpLayersNameIsol = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    '''  Mise à jour des calques du convertisseur de calques
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportLayersConvert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Modèles du convertisseur de Calques", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpLyConvert_Model = .ImportLyConvert_Model()
                SetImportItem(iResultImpLyConvert_Model)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des calques du convertisseur de Calques", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpLyConvert = .ImportLyConvert()
                SetImportItem(iResultImpLyConvert)
            End If
        End With

        ' Both layer converter tables must be Success for UpdateLayersConvert to run.
        If iResultImpLyConvert_Model = ImportDataResult.Success And iResultImpLyConvert = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour des groupes de CadNorm utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportCadNorm(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Groupes de CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpCadNorm_Groupe = .ImportCadNorm_Groupe()
                SetImportItem(iResultImpCadNorm_Groupe)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Alias de CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpCadNorm_Alias = .ImportCadNorm_Alias()
                SetImportItem(iResultImpCadNorm_Alias)
            End If
            If m_StopImport = False Then
                AddItem("Importation des Groupes d'Alias de CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpCadNorm_Groupe_Alias = .ImportCadNorm_Groupe_Alias()
                SetImportItem(iResultImpCadNorm_Groupe_Alias)
            End If
            If m_StopImport = False Then
                AddItem("Importation des Categorie de CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                iResultImpCadNorm_Categorie = .ImportCadNorm_Categorie()
                SetImportItem(iResultImpCadNorm_Categorie)
            End If
        End With

        If iResultImpCadNorm_Groupe = ImportDataResult.Success And iResultImpCadNorm_Alias = ImportDataResult.Success And
            iResultImpCadNorm_Groupe_Alias = ImportDataResult.Success And iResultImpCadNorm_Categorie = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour des propriétés des objets
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportPrpObjets(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Types d'Objets", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrpObjetsTypes = .ImportPrpObjectsTypes()
                SetImportItem(iResultImpPrpObjetsTypes)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste de Types d'Objets", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrpObjetType = .ImportPrpObjectType()
                SetImportItem(iResultImpPrpObjetType)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation de la liste de Calibrage", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrpCalibrage = .ImportPrpCalibrage()
                SetImportItem(iResultImpPrpCalibrage)
            End If
        End With

        ' All three object property tables must be Success for UpdatePrpObjets to run.
        If iResultImpPrpObjetsTypes = ImportDataResult.Success And iResultImpPrpObjetType = ImportDataResult.Success And iResultImpPrpCalibrage = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Mise à jour des propriétés des objets
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function ImportPrpObjetsEU(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Tuyaux Pe", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpe = .ImportPrp_EuTpe()
                SetImportItem(iResultImpPrp_EuTpe)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Manchons Pe", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpeManchon = .ImportPrp_EuTpeManchon()
                SetImportItem(iResultImpPrp_EuTpeManchon)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Unions Pe", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpeUnion = .ImportPrp_EuTpeUnion()
                SetImportItem(iResultImpPrp_EuTpeUnion)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Tuyaux Silent", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpeSilent = .ImportPrp_EuTpeSilent()
                SetImportItem(iResultImpPrp_EuTpeSilent)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Manchons Silent", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpeSilentManchon = .ImportPrp_EuTpeSilentManchon()
                SetImportItem(iResultImpPrp_EuTpeSilentManchon)
            End If
            If m_StopImport = False Then
                ' Update Messages
                AddItem("Importation des Propriétés des Unions Silent", "en cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
                ' Import les données de la table
                iResultImpPrp_EuTpeSilentUnion = .ImportPrp_EuTpeSilentUnion()
                SetImportItem(iResultImpPrp_EuTpeSilentUnion)
            End If
        End With

        ' All six pipe property tables must be Success for UpdatePrpObjetsEU to run.
        If iResultImpPrp_EuTpe = ImportDataResult.Success And iResultImpPrp_EuTpeManchon = ImportDataResult.Success And
        iResultImpPrp_EuTpeUnion = ImportDataResult.Success And iResultImpPrp_EuTpeSilent = ImportDataResult.Success And
        iResultImpPrp_EuTpeSilentManchon = ImportDataResult.Success And iResultImpPrp_EuTpeSilentUnion = ImportDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Affiche de la fréquence du SetItem
    ''' </summary>
    ''' <param name="iResultImp">Enumerateur du flag d'erreur</param>
    ''' <remarks></remarks>
    Private Sub SetImportItem(ByVal iResultImp As ImportDataResult)
        Select Case iResultImp
            ' NotDataSource is shown as done and counted, just like Success.
            Case ImportDataResult.Success, ImportDataResult.NotDataSource
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
                NbToUpdate += 1
            ' Any other result goes to CsImportShared.MsgImportDataResult and is not counted, so
            ' it does not widen the save bar.
            Case Else
                ' Affiche le message d'erreur
                CsImportShared.MsgImportDataResult(iResultImp)
                ' Update le message de status de la table
                SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
        End Select
    End Sub

    ''' <summary>
    ''' Mise à jour de la liste des clients utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateClients(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        ' Each table is saved only when its own import gave Success and no Stop was requested.
        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpComClient = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Clients", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateComClient = .UpdateComClient(ShowMessage)
                SetUpdateItem(iResultUpdateComClient)
            End If
            If m_StopImport = False AndAlso iResultImpComContact = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Contacts", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateComContact = .UpdateComContact(ShowMessage)
                SetUpdateItem(iResultUpdateComContact)
            End If
            If m_StopImport = False AndAlso iResultImpComObjet = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Objects", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateComObjet = .UpdateComObjet(ShowMessage)
                SetUpdateItem(iResultUpdateComObjet)
            End If
        End With

        ' And on Booleans evaluates all three. A table not saved in this run brings in whatever
        ' its field already held.
        Return iResultUpdateComClient And iResultUpdateComContact And iResultUpdateComObjet
    End Function

    ''' <summary>
    ''' Mise à jour des listes Materiel utilisées dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateMateriel(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpMatEntête = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Entête", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateMatEntête = .UpdateMatEntête(ShowMessage)
                SetUpdateItem(iResultUpdateMatEntête)
            End If
            If m_StopImport = False AndAlso iResultImpMatReference = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste des Références", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateMatReference = .UpdateMatReference(ShowMessage)
                SetUpdateItem(iResultUpdateMatReference)
            End If
            If m_StopImport = False AndAlso iResultImpMatMateriel = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateMatMateriel = .UpdateMatMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateMatMateriel)
            End If
            If m_StopImport = False AndAlso iResultImpMatPrefabrication = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste Préfabrication", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateMatPrefabrication = .UpdateMatPrefabrication(ShowMessage)
                SetUpdateItem(iResultUpdateMatPrefabrication)
            End If
            If m_StopImport = False AndAlso iResultImpMatDebitage = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste de débitage", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateMatDebitage = .UpdateMatDebitage(ShowMessage)
                SetUpdateItem(iResultUpdateMatDebitage)
            End If
        End With

        Return iResultUpdateMatEntête And iResultUpdateMatMateriel And iResultUpdateMatPrefabrication
    End Function

    ''' <summary>
    ''' Mise à jour des listes d'insercion Materiel utilisées dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateInsert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpInsMateriel = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsMateriel = .UpdateInsMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateInsMateriel)
            End If
            If m_StopImport = False AndAlso iResultImpInsOptMateriel = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Options de la liste Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsOptMateriel = .UpdateInsOptMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptMateriel)
            End If
            If m_StopImport = False AndAlso iResultImpInsType = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste de Type", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsType = .UpdateInsType(ShowMessage)
                SetUpdateItem(iResultUpdateInsType)
            End If
            If m_StopImport = False AndAlso iResultImpInsOptType = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Options de la liste de Type", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsOptType = .UpdateInsOptType(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptType)
            End If
            If m_StopImport = False AndAlso iResultImpInsTypeSymbole = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste de Type Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsTypeSymbole = .UpdateInsTypeSymbole(ShowMessage)
                SetUpdateItem(iResultUpdateInsTypeSymbole)
            End If
            If m_StopImport = False AndAlso iResultImpInsOptTypeSymbole = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Options de la liste de Type Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsOptTypeSymbole = .UpdateInsOptTypeSymbole(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptTypeSymbole)
            End If
        End With

        ' All six save results are combined, with the same rule for tables not saved in this run.
        Return iResultUpdateInsMateriel And iResultUpdateInsType And iResultUpdateInsTypeSymbole And iResultUpdateInsOptMateriel And iResultUpdateInsOptType And iResultUpdateInsOptTypeSymbole
    End Function

    ''' <summary>
    ''' Mise à jour des listes d'insercion Materiel utilisées dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateInsReference(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpInsReferenceArticle = ImportDataResult.Success Then
                AddItem("Enregistre les Références d'Article de Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsReferenceArticle = .UpdateInsReferenceArticle(ShowMessage)
                SetUpdateItem(iResultUpdateInsReferenceArticle)
            End If
            If m_StopImport = False AndAlso iResultImpInsOptListInsert = ImportDataResult.Success Then
                AddItem("Enregistre les Options d'insertion de Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateInsOptListInsert = .UpdateInsOptListInsert(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptListInsert)
            End If
        End With

        Return iResultUpdateInsReferenceArticle And iResultUpdateInsOptListInsert
    End Function

    ''' <summary>
    ''' Mise à jour de la liste des cotes
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateCotes(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpmCsl_Cotes = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Cotes Eléments", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatemCsl_Cotes = .UpdatemCsl_Cotes(ShowMessage)
                SetUpdateItem(iResultUpdatemCsl_Cotes)
            End If
            If m_StopImport = False AndAlso iResultImpmRad_Cotes = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Cotes Radiateurs", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatemRad_Cotes = .UpdatemRad_Cotes(ShowMessage)
                SetUpdateItem(iResultUpdatemRad_Cotes)
            End If
        End With

        Return iResultUpdatemCsl_Cotes And iResultUpdatemRad_Cotes
    End Function

    ''' <summary>
    ''' Mise à jour de la liste des Calques utilisés dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateLayersIsol(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpLayersGrpIsol = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les groupes d'isolements des Calques ", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateLayersGrpIsol = .UpdateLayersGrpIsol(ShowMessage)
                SetUpdateItem(iResultUpdateLayersGrpIsol)
            End If
            If m_StopImport = False AndAlso iResultImpLayersNameIsol = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre le détail des groupes d'isolements des Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateLayersNameIsol = .UpdateLayersNameIsol(ShowMessage)
                SetUpdateItem(iResultUpdateLayersNameIsol)
            End If
        End With

        Return iResultUpdateLayersGrpIsol And iResultUpdateLayersNameIsol
    End Function

    ''' <summary>
    ''' Mise à jour des calques du convertisseur de calques.
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateLayersConvert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpLyConvert_Model = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Modèles du convertisseur de Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateLyConvert_Model = .UpdateLyConvert_Model(ShowMessage)
                SetUpdateItem(iResultUpdateLyConvert_Model)
            End If
            If m_StopImport = False AndAlso iResultImpLyConvert = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les calques du convertisseur de Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateLyConvert = .UpdateLyConvert(ShowMessage)
                SetUpdateItem(iResultUpdateLyConvert)
            End If
        End With

        Return iResultUpdateLyConvert_Model And iResultUpdateLyConvert
    End Function

    ''' <summary>
    ''' Mise à jour des listes d'insercion Materiel utilisées dans le programme
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdateCadNorm(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        ' A table is saved only when its own import gave Success and no Stop was requested.
        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpCadNorm_Categorie = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Categorie de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateCadNorm_Categorie = .UpdateCadNorm_Categorie(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Categorie)
            End If
            If m_StopImport = False AndAlso iResultImpCadNorm_Alias = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Alias de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateCadNorm_Alias = .UpdateCadNorm_Alias(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Alias)
            End If
            If m_StopImport = False AndAlso iResultImpCadNorm_Groupe = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Groupes CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateCadNorm_Groupe = .UpdateCadNorm_Groupe(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Groupe)
            End If
            If m_StopImport = False AndAlso iResultImpCadNorm_Groupe_Alias = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Groupe d'Alias CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdateCadNorm_Groupe_Alias = .UpdateCadNorm_Groupe_Alias(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Groupe_Alias)
            End If
        End With

        Return iResultUpdateCadNorm_Groupe And iResultUpdateCadNorm_Alias
    End Function

    ''' <summary>
    ''' Mise à jour de la table des propriétés des objects
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdatePrpObjets(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpPrpObjetsTypes = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Types d'Objets", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrpObjetsTypes = .UpdatePrpObjectsTypes(ShowMessage)
                SetUpdateItem(iResultUpdatePrpObjetsTypes)
            End If
            If m_StopImport = False AndAlso iResultImpPrpObjetType = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste de Types d'Objets", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrpObjetType = .UpdatePrpObjectType(ShowMessage)
                SetUpdateItem(iResultUpdatePrpObjetType)
            End If
            If m_StopImport = False AndAlso iResultImpPrpCalibrage = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre la liste de Calibrage", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrpCalibrage = .UpdatePrpCalibrage(ShowMessage)
                SetUpdateItem(iResultUpdatePrpCalibrage)
            End If
        End With

        Return iResultUpdatePrpObjetsTypes And iResultUpdatePrpObjetType And iResultUpdatePrpCalibrage
    End Function

    ''' <summary>
    ''' Mise à jour de la table des propriétés des objects
    ''' </summary>
    ''' <param name="ImportObj">Objet d'importation</param>
    ''' <param name="ShowMessage">Affichage des messages</param>
    ''' <returns>Flag de controle</returns>
    ''' <remarks></remarks>
    Private Function UpdatePrpObjetsEU(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj
            ' Controle la StopFlag 
            If m_StopImport = False AndAlso iResultImpPrp_EuTpe = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Tuyaux Pe", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpe = .UpdatePrp_EuTpe(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpe)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeManchon = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Manchons Pe", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpeManchon = .UpdatePrp_EuTpeManchon(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeManchon)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeUnion = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Unions Pe", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpeUnion = .UpdatePrp_EuTpeUnion(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeUnion)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilent = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Tuyaux Silent", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpeSilent = .UpdatePrp_EuTpeSilent(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilent)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilentManchon = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Manchons Silent", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpeSilentManchon = .UpdatePrp_EuTpeSilentManchon(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilentManchon)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilentUnion = ImportDataResult.Success Then
                ' Update Messages
                AddItem("Enregistre les Propriétés des Unions Silent", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), System.Drawing.Bitmap))
                ' Mise à jour des données de la table
                iResultUpdatePrp_EuTpeSilentUnion = .UpdatePrp_EuTpeSilentUnion(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilentUnion)
            End If
        End With

        Return iResultUpdatePrp_EuTpe And iResultUpdatePrp_EuTpeManchon And iResultUpdatePrp_EuTpeUnion And iResultUpdatePrp_EuTpeSilent And
        iResultUpdatePrp_EuTpeSilentManchon And iResultUpdatePrp_EuTpeSilentUnion
    End Function

    ''' <summary>
    ''' Affichage de la fréquence du SetItem 
    ''' </summary>
    ''' <param name="iResultUpdate">Retour de mise à jour</param>
    ''' <remarks></remarks>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)
        ' Saved tables get the Ctrl_DataSaved image, unlike the Ctrl_1 image used after import.
        If iResultUpdate = True Then
            ' Update le message de status de la table
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_DataSaved"), System.Drawing.Bitmap))
        Else
            ' Update le message de status de la table
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), System.Drawing.Bitmap))
        End If
        ' Failures are counted too, so the bar measures save attempts.
        NbUpdated += 1
    End Sub

#Region "Barre de status "
    ''' <summary>
    ''' Vide la List
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ItemsClear()
        ' m_Item is not reset here. A SetSubItem call made before the next AddItem writes to a row
        ' that is no longer in the list.
        DirectCast(LvwStatus, Infragistics.Win.UltraWinListView.UltraListView).Items.Clear()
    End Sub

    ''' <summary>
    ''' Ajout d'un item et affichage
    ''' </summary>
    ''' <param name="ItemString">Valeur de l'Item</param>
    ''' <param name="SubItemString">Valeur du descriptif</param>
    ''' <param name="Image">Valeur de l'Image</param>
    ''' <remarks></remarks>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap) As Infragistics.Win.UltraWinListView.UltraListViewItem
        Dim iElement As Integer
        Dim NbItems As Integer = LvwStatus.Items.Count
        ' Initialise le nb de colonne plus un
        ReDim m_SubItemArray(LvwStatus.SubItemColumns.Count)

        For iElement = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(iElement) = New Infragistics.Win.UltraWinListView.UltraListViewSubItem
        Next
        
        ' Index 0 is the Status column, the first sub-item column added in the designer.
        m_SubItemArray(0).Value = SubItemString
        m_Item = New Infragistics.Win.UltraWinListView.UltraListViewItem(ItemString, m_SubItemArray)
        m_Item.Tag = ""
        m_Item.Appearance.Image = Image
        ' The row must be added before SynchroniseItem, which takes the last row. The DoEvents
        ' call that follows lets the list repaint and lets a Stop click run before this method
        ' returns.
        LvwStatus.Items.Add(m_Item)
        ' Synchronise
        SynchroniseItem()
        ' Donne une réponse aux événements
        Application.DoEvents()
        Return m_Item
    End Function

    ''' <summary>
    ''' Synchronise l'item
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SynchroniseItem()
        ' Called right after an Add, so the list is never empty here.
        Dim iItem As Infragistics.Win.UltraWinListView.UltraListViewItem = LvwStatus.Items(LvwStatus.Items.Count - 1)
        ' Selects and activates the newest row so it is the highlighted one while the run
        ' proceeds.
        DirectCast(LvwStatus, Infragistics.Win.ISelectionManager).SelectItem(iItem, True)
        iItem.Activate()
    End Sub

    ''' <summary>
    ''' Affichage d'un message
    ''' </summary>
    ''' <param name="ItemString"></param>
    ''' <param name="SubItemString"></param>
    ''' <param name="Image"></param>
    ''' <remarks></remarks>
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Drawing.Bitmap)
        Dim oItem As Infragistics.Win.UltraWinListView.UltraListViewItem

        If Not m_Item Is Nothing Then
            oItem = m_Item
            ' Rewrites the text, image and Status of the newest row. When there is no row yet, it
            ' only pumps events.
            oItem.Value = ItemString
            oItem.Appearance.Image = Image
            oItem.SubItems(0).Value = SubItemString
        End If
        ' Donne une réponse aux événements
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Affichage d'un sous message d'un message principal
    ''' </summary>
    ''' <param name="Key"></param>
    ''' <param name="SubItemString"></param>
    ''' <param name="Image"></param>
    ''' <remarks></remarks>
    Public Overloads Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String, ByVal Image As Drawing.Bitmap)
        Dim oItem As Infragistics.Win.UltraWinListView.UltraListViewItem
        If Not m_Item Is Nothing Then
            oItem = m_Item
            oItem.Appearance.Image = Image
            ' Key must be one of the designer keys Status, NbItems or NbAdd. The image replaces
            ' the row image as well.
            oItem.SubItems(Key).Value = SubItemString
        End If
        ' Donne une réponse aux événements
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Affichage d'un sous message
    ''' </summary>
    ''' <param name="Key"></param>
    ''' <param name="SubItemString"></param>
    ''' <remarks></remarks>
    Public Overloads Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String)
        ' Set message
        If Not m_Item Is Nothing Then
            ' This overload keeps the row image and is used for the counts.
            m_Item.SubItems(Key).Value = SubItemString
        End If
        ' Donne une réponse aux événements
        Application.DoEvents()
    End Sub

#End Region

    ''' <summary>
    ''' Initialisation des Flags pour la recherche de la base de donnée
    ''' </summary>
    ''' <param name="Flag">Activation des commandes</param>
    ''' <remarks></remarks>
    Private Sub SetFlagsGetDbSource(ByVal Flag As Boolean)
        ' State for choosing a source: path and browse button enabled, Import shown but disabled,
        ' Stop hidden, OK disabled, Annuler enabled. Passing False reverses each of these.
        ChpDatasource.Enabled = Flag
        BtnDatasource.Enabled = Flag
        BtnStop.Visible = Not Flag
        BtnImport.Visible = Flag
        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag
        ' Activation des commandes Import
        BtnImport.Enabled = Not Flag
        BtnStop.Enabled = Not Flag
    End Sub

    ''' <summary>
    ''' Initialisation des Flags pour la demande d'import
    ''' </summary>
    ''' <param name="Flag">Activation des commandes</param>
    ''' <remarks></remarks>
    Private Sub SetFlagsImport(ByVal Flag As Boolean)
        ' Ready state: source, Import, OK and Annuler all enabled, with Stop hidden.
        ChpDatasource.Enabled = Flag
        BtnDatasource.Enabled = Flag
        BtnStop.Visible = Not Flag
        BtnImport.Visible = Flag
        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag
        ' Activation des commandes Import
        BtnImport.Enabled = Flag
        BtnStop.Enabled = Not Flag
    End Sub

    ''' <summary>
    ''' Initialisation des Flags pour l'import
    ''' </summary>
    ''' <param name="Flag">Activation des commandes</param>
    ''' <remarks></remarks>
    Private Sub SetFlagsStartImport(ByVal Flag As Boolean)
        ' Running state: only Stop is visible and enabled, and everything else is disabled.
        ChpDatasource.Enabled = Not Flag
        BtnDatasource.Enabled = Not Flag
        BtnStop.Visible = Flag
        BtnImport.Visible = Not Flag
        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Not Flag
        BtnImport.Enabled = Not Flag
        BtnStop.Enabled = Flag
    End Sub

    ''' <summary>
    ''' Actualise les modifications des données par rapport aux données source
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetEndImport()
        ' Finished state: only OK stays active, and it stores the paths and size before closing.
        ' Nothing later in this dialog enables Import again.
        BtnStop.Visible = False
        BtnImport.Enabled = False
        BtnOk.Enabled = True
        BtnAnnuler.Enabled = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Initialisation de la collection d'importation des données
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitNewImportColl()
        Dim Item As New ImportItem
        Dim Coll As New ImportColl
        ' Coll Client
        Item.Key = "Client"
        Item.ImportName = "Client"
        Item.ImportDésignation = "Importation des Clients"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des Clients"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Materiel
        Item = New ImportItem
        Item.Key = "Materiel"
        Item.ImportName = "Materiel"
        Item.ImportDésignation = "Importation de la Sortie de Materiel"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation de la Sortie de Materiel"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Insert
        Item = New ImportItem
        Item.Key = "Gestion Symbole"
        Item.ImportName = "Gestion Symbole"
        Item.ImportDésignation = "Importation des listes de la gestion de symbole"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des liste de la gestion de symbole"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Cotes
        Item = New ImportItem
        Item.Key = "Cotes"
        Item.ImportName = "Cotes"
        Item.ImportDésignation = "Importation des listes de Cotes"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des liste de Cotes"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Layers Isolements
        Item = New ImportItem
        Item.Key = "LayersIsol"
        Item.ImportName = "LayersIsol"
        Item.ImportDésignation = "Importation des groupes d'isolements des Calques"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des groupes d'isolements des Calques"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Propriétés d'Objets
        Item = New ImportItem
        Item.Key = "PrpObjets"
        Item.ImportName = "PrpObjets"
        Item.ImportDésignation = "Importation des Propriétés d'Objets"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des Propriétés d'Objets"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        ' Coll Références de Symbole
        Item = New ImportItem
        Item.Key = "InsReference"
        Item.ImportName = "InsReference"
        Item.ImportDésignation = "Importation des Références de Symbole"
        Item.ImportFlag = True
        Item.MsgTitle = "Import les données SELREVEL"
        Item.MsgItem = "Importation des Références de Symbole"
        Item.MsgSubItem = ""
        Coll.Add(Item)
        m_ImportColl = Coll
    End Sub

    ''' <summary>
    ''' Contrôle la destination OleDb source de Données
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 09/09/09	Modify              Effacement aprés chaque connexion
    ''' </history>
    Private Function CtrlOleDbSource() As ImportDataResult
        Dim iResult As ImportDataResult = ImportDataResult.Success
        ' Effacement aprés chaque connexion
        m_DbSourceDataOleDbConnection = Nothing
        m_DbSourceVersion = String.Empty
        ' Message
        AddItem("Contrôle la Base Source...", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
        ' With no name, the connection's own default is opened and its DataSource becomes the name
        ' shown.
        If m_DbSourceName = String.Empty Then
            m_DbSourceDataOleDbConnection = New CsDatasOleDbConnection(True)
            m_DbSourceName = m_DbSourceDataOleDbConnection.Connection.DataSource
        Else
            m_DbSourceDataOleDbConnection = New CsDatasOleDbConnection(m_DbSourceName, False, True)
        End If

        ChpDatasource.Text = m_DbSourceName
        ' Contrôle la base source
        If Not m_DbSourceDataOleDbConnection.DataBaseIsValid Then
            iResult = ImportDataResult.NotDataSource
        Else
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
            m_DbSourceVersion = m_DbSourceDataOleDbConnection.VersionDataBase
            ' The version gets its own row, shown as done.
            AddItem("DbSource version : " & m_DbSourceVersion, "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
            iResult = ImportDataResult.Success
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Contrôle la destination OleDb Cible de Données
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CtrlOleDbCible() As ImportDataResult
        Dim iResult As ImportDataResult = ImportDataResult.Success
        ' Effacement aprés chaque connexion
        m_DbCibleDataOleDbConnection = Nothing
        m_DbCibleVersion = String.Empty
        ' Message
        AddItem("Contrôle la Base Cible...", "En Cours", CType(ImageList.Images("Ctrl_0"), System.Drawing.Bitmap))
        If m_DbCibleName = String.Empty Then
            m_DbCibleDataOleDbConnection = New CsDatasOleDbConnection(True)
            m_DbCibleName = m_DbCibleDataOleDbConnection.Connection.DataSource
        Else
            m_DbCibleDataOleDbConnection = New CsDatasOleDbConnection(m_DbCibleName, False, True)
        End If

        ChpDataCible.Text = m_DbCibleName
        ' Contrôle la base cible
        If Not m_DbCibleDataOleDbConnection.DataBaseIsValid Then
            iResult = ImportDataResult.NotDataCible
        Else
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
            m_DbCibleVersion = m_DbCibleDataOleDbConnection.VersionDataBase
            AddItem("DbCible version : " & m_DbCibleVersion, "Terminé", CType(ImageList.Images("Ctrl_1"), System.Drawing.Bitmap))
            iResult = ImportDataResult.Success
        End If
        Return iResult
    End Function

    ''' <summary>
    ''' Initialisation des options d'importation
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitOptions()
        Dim Item As Infragistics.Win.UltraWinListView.UltraListViewItem
        LwOption.Items.Clear()
        ' This locks the buttons while the options are built. The Shown handler sets the final
        ' button state afterwards on every path.
        SetFlagsStartImport(True)
        If m_ImportColl IsNot Nothing Then
            If m_ImportColl.Count > 0 Then
                For Each iItem As ImportItem In m_ImportColl
                    Item = New Infragistics.Win.UltraWinListView.UltraListViewItem
                    Item.Value = iItem.ImportDésignation
                    ' Each row keeps its ImportItem in Tag, and SetOptionsImport reads the key
                    ' from it.
                    Item.Tag = iItem
                    ' The initial tick comes from ImportFlag.
                    If iItem.ImportFlag = True Then
                        Item.CheckState = CheckState.Checked
                    Else
                        Item.CheckState = CheckState.Unchecked
                    End If
                    LwOption.Items.Add(Item)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mise à jour des options d'Importation
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetOptionsImport()
        Dim iItem As Infragistics.Win.UltraWinListView.UltraListViewItem
        Dim OItem As ImportItem
        ' Every option row's key must exist in m_ImportColl. Each tick becomes that item's
        ' ImportFlag before the loop in Import reads it.
        For Each iItem In LwOption.Items
            OItem = DirectCast(iItem.Tag, ImportItem)
            m_ImportColl.Key(OItem.Key).ImportFlag = iItem.CheckState = CheckState.Checked
        Next
        If m_ImportColl IsNot Nothing Then
            If m_ImportColl.Count > 0 Then
                For Each OItem In m_ImportColl
                    If OItem.ImportFlag = True Then
                        ' Ne rien afficher
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inverse les flags d'importation
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LwOption_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles LwOption.ItemDoubleClick
        ' Double-clicking toggles the tick, in addition to clicking the box itself.
        If e.Item.CheckState = CheckState.Checked Then
            e.Item.CheckState = CheckState.Unchecked
        Else
            e.Item.CheckState = CheckState.Checked
        End If
    End Sub

End Class
