Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports MelviBex
Partial Public Class CFImportOldDatas
    Private WithEvents ImportObj As CsImportData
    ''' <summary>
    ''' Group flags, one per ImportItem key. Each gResultUpdate* holds the Boolean returned by its
    ''' Import* helper and decides whether Import calls the matching Update* helper. Import never
    ''' resets them, so a flag set True in an earlier call still triggers its save in a later call,
    ''' even when that item is absent or skipped.
    ''' </summary>
    Dim gResultUpdateClient As Boolean
    ''' <summary>
    ''' Per-table import results. Each is written by one step of an Import* helper and read by that
    ''' helper's all-Success test. The Update* helper reads it again to decide whether that one
    ''' table is saved.
    ''' </summary>
    Dim iResultImpComClient As ImportDataResult
    Dim iResultImpComContact As ImportDataResult
    Dim iResultImpComObjet As ImportDataResult
    ''' <summary>
    ''' Per-table save results from CsImportData. Each Update* helper combines these with And into
    ''' its return value, but Import does not use that value.
    ''' </summary>
    Dim iResultUpdateComClient As Boolean
    Dim iResultUpdateComContact As Boolean
    Dim iResultUpdateComObjet As Boolean
    Dim gResultUpdateMateriel As Boolean
    Dim iResultImpMatEntête As ImportDataResult
    Dim iResultImpMatReference As ImportDataResult
    Dim iResultImpMatMateriel As ImportDataResult
    Dim iResultImpMatPrefabrication As ImportDataResult
    Dim iResultImpMatDebitage As ImportDataResult
    Dim iResultUpdateMatEntête As Boolean
    Dim iResultUpdateMatReference As Boolean
    Dim iResultUpdateMatMateriel As Boolean
    Dim iResultUpdateMatPrefabrication As Boolean
    Dim iResultUpdateMatDebitage As Boolean
    Dim gResultUpdateInsert As Boolean
    Dim iResultImpInsMateriel As ImportDataResult
    Dim iResultImpInsType As ImportDataResult
    Dim iResultImpInsTypeSymbole As ImportDataResult
    Dim iResultUpdateInsMateriel As Boolean
    Dim iResultUpdateInsType As Boolean
    Dim iResultUpdateInsTypeSymbole As Boolean
    Dim gResultUpdateOptInsert As Boolean
    Dim iResultImpInsOptMateriel As ImportDataResult
    Dim iResultImpInsOptType As ImportDataResult
    Dim iResultImpInsOptTypeSymbole As ImportDataResult
    Dim iResultUpdateInsOptMateriel As Boolean
    Dim iResultUpdateInsOptType As Boolean
    Dim iResultUpdateInsOptTypeSymbole As Boolean
    Dim gResultUpdateInsReference As Boolean
    Dim iResultImpInsReferenceArticle As ImportDataResult
    Dim iResultImpInsOptListInsert As ImportDataResult
    Dim iResultUpdateInsReferenceArticle As Boolean
    Dim iResultUpdateInsOptListInsert As Boolean
    Dim gResultUpdateCotes As Boolean
    Dim iResultImpmCsl_Cotes As ImportDataResult
    Dim iResultImpmRad_Cotes As ImportDataResult
    Dim iResultUpdatemCsl_Cotes As Boolean
    Dim iResultUpdatemRad_Cotes As Boolean
    Dim gResultUpdateLayerIsol As Boolean
    Dim iResultImpLayersGrpIsol As ImportDataResult
    Dim iResultImpLayersNameIsol As ImportDataResult
    Dim iResultUpdateLayersGrpIsol As Boolean
    Dim iResultUpdateLayersNameIsol As Boolean
    Dim gResultUpdateLayersConvert As Boolean
    Dim iResultImpLyConvert_Model As ImportDataResult
    Dim iResultImpLyConvert As ImportDataResult
    Dim iResultUpdateLyConvert_Model As Boolean
    Dim iResultUpdateLyConvert As Boolean
    Dim gResultUpdateCadNorm As Boolean
    Dim iResultImpCadNorm_Groupe_Alias As ImportDataResult
    Dim iResultImpCadNorm_Groupe As ImportDataResult
    Dim iResultImpCadNorm_Alias As ImportDataResult
    Dim iResultImpCadNorm_Categorie As ImportDataResult
    Dim iResultUpdateCadNorm_Groupe_Alias As Boolean
    Dim iResultUpdateCadNorm_Groupe As Boolean
    Dim iResultUpdateCadNorm_Alias As Boolean
    Dim iResultUpdateCadNorm_Categorie As Boolean
    Dim gResultUpdatePrpObjets As Boolean
    Dim iResultImpPrpObjetsTypes As ImportDataResult
    Dim iResultImpPrpObjetType As ImportDataResult
    Dim iResultImpPrpCalibrage As ImportDataResult
    Dim iResultUpdatePrpObjetsTypes As Boolean
    Dim iResultUpdatePrpObjetType As Boolean
    Dim iResultUpdatePrpCalibrage As Boolean
    Dim gResultUpdatePrpObjetsEU As Boolean
    Dim iResultImpPrp_EuTpe As ImportDataResult
    Dim iResultImpPrp_EuTpeManchon As ImportDataResult
    Dim iResultImpPrp_EuTpeUnion As ImportDataResult
    Dim iResultImpPrp_EuTpeSilent As ImportDataResult
    Dim iResultImpPrp_EuTpeSilentManchon As ImportDataResult
    Dim iResultImpPrp_EuTpeSilentUnion As ImportDataResult
    Dim iResultUpdatePrp_EuTpe As Boolean
    Dim iResultUpdatePrp_EuTpeManchon As Boolean
    Dim iResultUpdatePrp_EuTpeUnion As Boolean
    Dim iResultUpdatePrp_EuTpeSilent As Boolean
    Dim iResultUpdatePrp_EuTpeSilentManchon As Boolean
    Dim iResultUpdatePrp_EuTpeSilentUnion As Boolean

    ''' <summary>
    ''' Number of tables counted toward the save phase. SetImportItem adds one for each Success or
    ''' NotDataSource result, and the total becomes the bar Maximum when saving starts. Reset to 0
    ''' at the start of each Import call.
    ''' </summary>
    Private NbToUpdate As Integer
    ''' <summary>
    ''' Number of save calls made, increased by SetUpdateItem. The bar shows it after each group has
    ''' been saved. Reset together with NbToUpdate.
    ''' </summary>
    Private NbUpdated As Integer

    Private m_DsSource As DataSet = New DataSet
    ''' <summary>
    ''' Source and target file paths, filled first by GetRegValues. When the target name is left
    ''' empty, CtrlOleDbCible replaces it with the DataSource of the default connection.
    ''' </summary>
    Private m_DbSourceName As String = String.Empty
    Private m_DbCibleName As String = String.Empty
    ''' <summary>
    ''' Filled only by CtrlOleDbSource and CtrlOleDbCible, and only from a database that reports
    ''' itself valid. Otherwise it stays String.Empty. Import copies both values into CsImportData.
    ''' </summary>
    Private m_DbSourceVersion As String = String.Empty
    Private m_DbCibleVersion As String = String.Empty
    ''' <summary>
    ''' Both connections are opened during construction and handed to CsImportData by Import. The
    ''' target connection must exist before CtrlBaseSource runs, because CtrlBaseSource reads its
    ''' DataBaseName.
    ''' </summary>
    Private m_DbSourceDataOleDbConnection As CsDatasOleDbConnection
    Private m_DbCibleDataOleDbConnection As CsDatasOleDbConnection
    ''' <summary>
    ''' Import loops over this field, not over its own ImportColl argument. Shown passes this same
    ''' object, so on that path the two agree.
    ''' </summary>
    Private m_ImportColl As ImportColl
    ''' <summary>
    ''' Import does not read this value. It always sets CsImportData.ImportAlls to True.
    ''' </summary>
    Private m_ImportAlls As Boolean
    ''' <summary>
    ''' Holds the constructor's check result, then is overwritten by Shown with the result of
    ''' Import.
    ''' </summary>
    Private m_iResult As ImportDataResult
    ''' <summary>
    ''' True only when both the target check and the source check returned Success during
    ''' construction. Nothing in this class changes it afterwards.
    ''' </summary>
    Private m_InitImport As Boolean
    ''' <summary>
    ''' Checked before every table in both the import phase and the save phase, and before each item
    ''' in Import's loop. Once True, all remaining tables and items are skipped.
    ''' </summary>
    Private m_StopImport As Boolean
    ''' <summary>
    ''' Defaults to False, and with False Import only reads the tables and saves nothing.
    ''' </summary>
    Private m_SaveDatas As Boolean
    ''' <summary>
    ''' Defaults to False. When True, Shown shows the paths and item count before importing.
    ''' </summary>
    Private m_Message As Boolean

    ''' <summary>
    ''' The constructor reads the registry and opens both databases. A form whose databases cannot
    ''' be found is still created, so check InitImport.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Must run before the connection checks, which rely on the names it fills.
        GetRegValues()

        ' Clears the design-time value of 50 before any import starts.
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        ' The target must be opened first because CtrlBaseSource compares the source path with
        ' m_DbCibleDataOleDbConnection.DataBaseName. The source is checked only when the target is
        ' valid. Any other outcome leaves InitImport False, and Shown then closes the form without
        ' importing.
        m_iResult = CtrlOleDbCible()

        ' A target failure such as NotDataCible is kept as the result. The source is then never
        ' opened, so m_DbSourceDataOleDbConnection stays Nothing.
        If m_iResult = ImportDataResult.Success Then
            m_iResult = CtrlBaseSource()
        End If

        ' InitImport tells the caller, before the form is shown, whether Shown will run the
        ' import.
        m_InitImport = If(m_iResult = ImportDataResult.Success, True, False)
    End Sub


    ''' <summary>
    ''' Stays Nothing until a caller sets it or InitNewImportColl fills it with the default item
    ''' set. Shown reads its Count when Message is True.
    ''' </summary>
    Public Property ImportColl() As ImportColl
        Get
            Return m_ImportColl
        End Get
        Set(ByVal Value As ImportColl)
            m_ImportColl = Value
        End Set
    End Property

    Public Property ImportAlls() As Boolean
        Get
            Return m_ImportAlls
        End Get
        Set(ByVal Value As Boolean)
            m_ImportAlls = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing a name or connection after construction does not reopen or recheck anything. Import
    ''' hands the current values to CsImportData as they are.
    ''' </summary>
    Public Property DbSourceName() As String
        Get
            Return m_DbSourceName
        End Get
        Set(ByVal Value As String)
            m_DbSourceName = Value
        End Set
    End Property

    Public Property DbCibleName() As String
        Get
            Return m_DbCibleName
        End Get
        Set(ByVal Value As String)
            m_DbCibleName = Value
        End Set
    End Property

    Public Property DbSourceDataOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_DbSourceDataOleDbConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            m_DbSourceDataOleDbConnection = Value
        End Set
    End Property

    Public Property DbCibleDataOleDbConnection() As CsDatasOleDbConnection
        Get
            Return m_DbCibleDataOleDbConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            m_DbCibleDataOleDbConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty until the source opens as a valid database. Import's Cotes branch selects on the copy
    ''' of this value held by CsImportData.
    ''' </summary>
    ReadOnly Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
    End Property

    ''' <summary>
    ''' Empty unless the target database opened as valid.
    ''' </summary>
    ReadOnly Property DbCibleVersion() As String
        Get
            Return m_DbCibleVersion
        End Get
    End Property

    Public Property DsSource() As DataSet
        Get
            Return m_DsSource
        End Get
        Set(ByVal Value As DataSet)
            m_DsSource = Value
        End Set
    End Property

    ReadOnly Property InitImport() As Boolean
        Get
            Return m_InitImport
        End Get
    End Property

    ''' <summary>
    ''' Must be True before the form is shown for any table to be saved. With the default False,
    ''' Import rescales the bar for the save phase but never advances it.
    ''' </summary>
    Public Property SaveDatas() As Boolean
        Get
            Return m_SaveDatas
        End Get
        Set(ByVal Value As Boolean)
            m_SaveDatas = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, Shown reads ImportColl.Count, so ImportColl has to be set first.
    ''' </summary>
    Public Property Message() As Boolean
        Get
            Return m_Message
        End Get
        Set(ByVal Value As Boolean)
            m_Message = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes each path under HKEY_LOCAL_MACHINE only when that file exists, so a missing path
    ''' never replaces the stored value.
    ''' </summary>
    Private Sub SetRegValues()
        If IO.File.Exists(m_DbSourceName) Then
            Call CsRegistre.SetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "DataSource", m_DbSourceName, False)
            m_DbSourceName = m_DbSourceName
        End If

        If IO.File.Exists(m_DbCibleName) Then
            Call CsRegistre.SetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "DataCible", m_DbCibleName, False)
            m_DbCibleName = m_DbCibleName
        End If
    End Sub

    ''' <summary>
    ''' Chooses the source and target paths from the licence type before any database is opened.
    ''' When the licence value is missing, 0 is read.
    ''' </summary>
    Private Sub GetRegValues()
        Dim eType As TypeLicence = CsRegistre.GetXRegDWORD(RegRootKey.HKCurrentUser, "Licence\SELREVEL", "TypeLicence", 0)
        ' The licence type comes from HKEY_CURRENT_USER, while the database paths are read from
        ' and written to HKEY_LOCAL_MACHINE. Only DemoXL fills the source name here. Every other
        ' case, including 0, TSE2008 and Reseau, leaves it empty, which CtrlBaseSource turns into
        ' ErrorDatasource, so no import takes place.
        Select Case eType
            ' Clears both names. The empty target later makes CtrlOleDbCible open the default
            ' connection, and the empty source makes CtrlBaseSource return ErrorDatasource.
            Case 0
                m_DbCibleName = ""
                m_DbSourceName = ""
            Case TypeLicence.DemoXL
                ' Both names are still empty when this runs from the constructor, so the registry
                ' value, or its default under the data path, is always taken here.
                If m_DbSourceName = "" Then
                    ' This case reads ImportDataSource and ImportDataCible, while SetRegValues and
                    ' the case below write DataSource and DataCible. This case therefore never
                    ' reads what those write.
                    m_DbSourceName = CsRegistre.GetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "ImportDataSource", System.IO.Path.Combine(CsFileFolder.GetDataPath(), "SELREVEL.mdb"), False)
                    If IO.File.Exists(m_DbSourceName) = False Then
                        ' The Backup copy is used without checking that it exists; a missing file
                        ' is caught afterwards by CtrlBaseSource.
                        m_DbSourceName = System.IO.Path.Combine(CsFileFolder.GetDataPath(), "Backup", "SELREVEL.mdb")
                    End If
                End If
                If m_DbCibleName = "" Then
                    ' The stored or default target path is used as given. Whether the file exists
                    ' is left to CtrlOleDbCible's validity check.
                    m_DbCibleName = CsRegistre.GetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "ImportDataCible", System.IO.Path.Combine(CsFileFolder.GetDataPath(), "SELREVEL.accdb"), False)
                End If
            Case TypeLicence.SELREVELReseau
                ' CkLocal defaults to True and both support paths default to the application
                ' folder. With no registry values the condition below is therefore False and no
                ' source path is set.
                Dim bCkLocal As Boolean = CsRegistre.GetRegBOOL(RegRootKey.HKLocalMachine, "SSAPPLICATION", "CkLocal", True)
                Dim eLocalPath As String = CsRegistre.GetRegSZ(RegRootKey.HKLocalMachine, "SSAPPLICATION", "AppSupportLocal", Application.StartupPath, False)
                Dim eResxPath As String = CsRegistre.GetRegSZ(RegRootKey.HKLocalMachine, "SSAPPLICATION", "AppSupportReseau", Application.StartupPath, False)

                ' Example: CkLocal False, a local path under the application folder and a
                ' different network path. The source becomes Data\SELREVEL.mdb under the network
                ' path, or Data\Backup when that file is missing.
                If bCkLocal = False And eLocalPath <> eResxPath Then
                    m_DbSourceName = System.IO.Path.Combine(eResxPath, "Data", "SELREVEL.mdb")
                    If IO.File.Exists(m_DbSourceName) = False Then
                        ' The Data\Backup fallback is taken without checking that it exists.
                        m_DbSourceName = System.IO.Path.Combine(eResxPath, "Data\Backup", "SELREVEL.mdb")
                    End If
                End If
                ' The target is always the accdb file under the network support path, whatever the
                ' value of CkLocal.
                m_DbCibleName = System.IO.Path.Combine(eResxPath, "Data", "SELREVEL.accdb")

                ' The paths are written to the registry before both names are cleared. After
                ' clearing, CtrlBaseSource returns ErrorDatasource, so this dialog imports
                ' nothing, as the message below tells the user. When CkLocal is True, or the local
                ' and network paths are equal, the source name is still empty and an empty
                ' DataSource value is written.
                Call CsRegistre.SetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "DataSource", m_DbSourceName, False)
                Call CsRegistre.SetRegSZ(RegRootKey.HKLocalMachine, "SSIMPORTDATAS", "DataCible", m_DbCibleName, False)
                m_DbCibleName = ""
                m_DbSourceName = ""

                ' This box appears during construction, before the form is displayed. Construction
                ' continues only after the user closes it.
                MessageBox.Show("Importation des données Pc-Tech : " _
                    & vbCrLf _
                    & vbCrLf _
                    & " - Importez manuellement les données Pc-Tech" _
                    & vbCrLf _
                    & " - Menu windows > Démarrer > SELREVEL > Importation des Datas", "Importation des données", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Clears both names. As in case 0, the target falls back to the default connection and
            ' the source check fails.
            Case TypeLicence.MonoPoste
                m_DbCibleName = ""
                m_DbSourceName = ""
            Case TypeLicence.TSE2008
            Case TypeLicence.Reseau
        End Select
    End Sub
    ''' <summary>
    ''' The whole import runs on the UI thread inside Shown, and RefreshStatus pumps messages so the
    ''' label and bar repaint. The form closes afterwards in every case, including when InitImport
    ''' is False, so showing this dialog is what performs the import.
    ''' </summary>
    Private Sub CFdlgImport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If m_InitImport = True Then
            ' ImportColl must be set before the form is shown when Message is True, because Count
            ' is read here without a check for Nothing.
            If m_Message = True Then
                MessageBox.Show("Importation des données : " _
                    & vbCrLf _
                    & vbCrLf _
                    & "DbSource : " & m_DbSourceName & vbCrLf _
                    & "DbCible  : " & m_DbCibleName & vbCrLf _
                    & "ImportColl Count : " & Me.ImportColl.Count.ToString _
                   , "Importation des données", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' ShowMessage keeps its default of False, so every CsImportData Update call made by
            ' this run receives False.
            m_iResult = Import(Me.ImportColl)
            ' The description of the result is also written to the console.
            Console.WriteLine(EnumExtention.GetEnumDescription(m_iResult))
            ' Import returns something other than Success only when an exception reached its
            ' Catch. Tables that fail one by one are reported by SetImportItem's messages, and the
            ' run can still end with the success box.
            If m_iResult <> ImportDataResult.Success Then
                MessageBox.Show("l'importation des données c'est terminée avec des erreurs !." _
                    & vbCrLf _
                    & vbCrLf _
                    & EnumExtention.GetEnumDescription(m_iResult) _
                    , "Importation des données", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                MessageBox.Show("l'importation des données c'est terminée avec succès !.", "Importation des données", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

        ' Close runs after the result box is dismissed, whether the import succeeded or not.
        Me.Close()
    End Sub
    Private Function CtrlBaseSource() As ImportDataResult
        ' ErrorDatasource is returned for an empty source name, a missing file, or a source that
        ' is the target itself. Only the remaining case opens the source connection.
        CtrlBaseSource = ImportDataResult.ErrorDatasource
        If m_DbSourceName <> "" Then
            If IO.File.Exists(m_DbSourceName) Then
                ' Option Compare Text makes this comparison ignore letter case. A source path that
                ' differs from the target only in case is still refused.
                If m_DbSourceName = m_DbCibleDataOleDbConnection.DataBaseName Then
                    ' Each refusal branch resets the bar to 0 and leaves the result as
                    ' ErrorDatasource.
                    ProgressBar.Value = 0
                    ProgressBar.Refresh()
                Else
                    ' Reached only for an existing, non-empty file that is not the target. The
                    ' result, Success or NotDataSource, becomes the constructor's result, so
                    ' NotDataSource also leaves InitImport False.
                    CtrlBaseSource = CtrlOleDbSource()
                End If
            Else
                ProgressBar.Value = 0
                ProgressBar.Refresh()
            End If
        Else
            ProgressBar.Value = 0
            ProgressBar.Refresh()
        End If
    End Function

    Private Sub ImportObj_DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer) Handles ImportObj.DataRowAdd
        ' Value is set only while RowsCount is below Maximum, which keeps it inside the range set
        ' by StartImport. When RowsCount equals Maximum, or a table has 0 rows, the bar keeps its
        ' last value until EndImport resets it.
        If RowsCount < ProgressBar.Maximum Then ProgressBar.Value = RowsCount
        ProgressBar.Refresh()
    End Sub
    ''' <summary>
    ''' Resetting after each table means the next table's StartImport begins from an empty bar.
    ''' </summary>
    Private Sub ImportObj_EndImport(ByVal Sender As Object, ByVal e As ImportDataEndEventArgs) Handles ImportObj.EndImport
        ProgressBar.Value = 0
        ProgressBar.Refresh()
    End Sub
    Private Sub ImportObj_StartImport(ByVal RowsCount As Integer) Handles ImportObj.StartImport
        ProgressBar.Minimum = 0
        ' Maximum follows the row count of the current table, so the bar restarts for each table
        ' during import. It is rescaled to NbToUpdate only for the save phase.
        ProgressBar.Maximum = RowsCount
        ProgressBar.Value = 0
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' ShowMessage is forwarded to each CsImportData Update method called from the save phase.
    ''' </summary>
    Public Function Import(ByVal ImportColl As ImportColl, Optional ByVal ShowMessage As Boolean = False) As ImportDataResult
        ' Stays Success unless an exception reaches the Catch. A failure on one table is shown by
        ' SetImportItem but does not change this value.
        Import = ImportDataResult.Success
        ' The counters restart on each call, but the group flags and per-table result fields keep
        ' their values from earlier calls.
        NbToUpdate = 0
        NbUpdated = 0
        Try
            ' ImportObj is a WithEvents field, so the instance created here is the one whose
            ' StartImport, DataRowAdd and EndImport events drive the progress bar. It is kept and
            ' reused on later calls.
            If ImportObj Is Nothing Then ImportObj = New CsImportData()
            With ImportObj
                .DbSourceDataOleDbConnection = m_DbSourceDataOleDbConnection
                .DbCibleDataOleDbConnection = m_DbCibleDataOleDbConnection
                .DbSourceName = m_DbSourceName
                .DbCibleName = m_DbCibleName
                .DbSourceVersion = m_DbSourceVersion
                .DbCibleVersion = m_DbCibleVersion
                .ImportAlls = True
                ' With no ImportColl, nothing is imported or saved and the result stays Success.
                If m_ImportColl IsNot Nothing Then
                    Dim eKey As String
                    If m_ImportColl.Count > 0 Then
                        Dim eImportItem As ImportItem
                        For Each eImportItem In m_ImportColl
                            ' Items are handled in collection order, and one is skipped when its
                            ' ImportFlag is False or m_StopImport is set. ImportName is compared
                            ' without regard to case under Option Compare Text. A name that
                            ' matches none of the keys below is ignored without error.
                            If eImportItem.ImportFlag = True And Import = ImportDataResult.Success And Not m_StopImport Then
                                eKey = eImportItem.ImportName

                                If eKey = "Client" Then

                                    RefreshStatus("")

                                    gResultUpdateClient = ImportClients(ImportObj, ShowMessage)

                                ElseIf eKey = "Materiel" Then

                                    RefreshStatus("")

                                    gResultUpdateMateriel = ImportMateriel(ImportObj, ShowMessage)

                                ElseIf eKey = "Gestion Symbole" Then

                                    RefreshStatus("")

                                    ' The key with a space, Gestion Symbole, runs the six
                                    ' symbol-list tables. InsReference is a separate key with its
                                    ' own two tables.
                                    gResultUpdateInsert = ImportInsert(ImportObj, ShowMessage)

                                ElseIf eKey = "InsReference" Then

                                    RefreshStatus("")

                                    gResultUpdateInsReference = ImportInsReference(ImportObj, ShowMessage)

                                ElseIf eKey = "Cotes" Then

                                    RefreshStatus("")
                                    ' Cotes tables are read only from source databases of version
                                    ' "2009.03.00" or "2010.03.00". For any other version
                                    ' gResultUpdateCotes is not assigned here and keeps its
                                    ' earlier value, which is False on the first run, so nothing
                                    ' is saved for Cotes.
                                    Select Case .DbSourceVersion
                                        Case "2009.03.00", "2010.03.00"
                                            gResultUpdateCotes = ImportCotes(ImportObj, ShowMessage)
                                    End Select
                                ElseIf eKey = "LayersIsol" Then

                                    RefreshStatus("")

                                    gResultUpdateLayerIsol = ImportLayersIsol(ImportObj, ShowMessage)
                                ElseIf eKey = "LayersConvert" Then

                                    RefreshStatus("")
                                    ' LayersConvert, CadNorm and PrpObjetsEU are not in the
                                    ' default set built by InitNewImportColl. They run only when a
                                    ' caller adds items with those names.
                                    gResultUpdateLayersConvert = ImportLayersConvert(ImportObj, ShowMessage)
                                ElseIf eKey = "CadNorm" Then

                                    RefreshStatus("")

                                    gResultUpdateCadNorm = ImportCadNorm(ImportObj, ShowMessage)
                                ElseIf eKey = "PrpObjets" Then

                                    RefreshStatus("")

                                    gResultUpdatePrpObjets = ImportPrpObjets(ImportObj, ShowMessage)

                                ElseIf eKey = "PrpObjetsEU" Then
                                    RefreshStatus("")
                                    gResultUpdatePrpObjetsEU = ImportPrpObjetsEU(ImportObj, ShowMessage)
                                End If
                            End If

                        Next eImportItem
                    End If

                    With ProgressBar
                        .Value = 0
                        ' NbToUpdate counts the tables that ended in Success or NotDataSource.
                        ' Each Update step runs only for a table whose import was Success and adds
                        ' one to NbUpdated, so NbUpdated never passes this maximum. Example: three
                        ' client tables all Success and five material tables with one
                        ' NotDataSource give a Maximum of 8. The material group is not saved, so
                        ' the bar ends at 3 of 8.
                        .Maximum = NbToUpdate
                        ' The orange fill marks the save phase and stays on the bar for the rest
                        ' of the form's life.
                        .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)

                        ' Saving starts only after every item has been imported, and each group is
                        ' saved only when its whole import returned True. The bar value is set
                        ' after each group, so it advances one group at a time.
                        If m_SaveDatas Then
                            ' The label changes once for the whole save phase. Each Update* helper
                            ' then shows its own per-table text.
                            RefreshStatus("Sauvegarde les données")
                            .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)

                            ' Groups are saved in this fixed order, whatever the order of the
                            ' collection. Example: a collection ordered InsReference then Client
                            ' is imported in that order, but Client is saved first.
                            If gResultUpdateClient = True Then UpdateClients(ImportObj, ShowMessage)
                            ' Example: with Maximum 8 and a client group that saved three tables,
                            ' Value becomes 3 here. Each later group whose flag is False leaves
                            ' the value unchanged.
                            .Value = NbUpdated
                            If gResultUpdateMateriel = True Then UpdateMateriel(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdateInsert = True Then UpdateInsert(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdateInsReference = True Then UpdateInsReference(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            ' Cotes is saved only when gResultUpdateCotes is True. That requires
                            ' one of the two source versions accepted by the Cotes branch, or a
                            ' True value left from an earlier call.
                            If gResultUpdateCotes = True Then UpdateCotes(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdateLayerIsol = True Then UpdateLayersIsol(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdateLayersConvert = True Then UpdateLayersConvert(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdateCadNorm = True Then UpdateCadNorm(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdatePrpObjets = True Then UpdatePrpObjets(ImportObj, ShowMessage)
                            .Value = NbUpdated
                            If gResultUpdatePrpObjetsEU = True Then UpdatePrpObjetsEU(ImportObj, ShowMessage)
                            .Value = NbUpdated
                        End If
                    End With
                End If
            End With

        Catch ex As Exception
            ' The group flags, counters and bar keep the values they had reached before the
            ' exception. Shown then shows the ErrorImport description.
            Import = ImportDataResult.ErrorImport
        End Try

    End Function
#Region "Import"
    ''' <summary>
    ''' Each step runs only while m_StopImport is False. A skipped step leaves its result field as
    ''' it was, and that value still decides the returned Boolean.
    ''' </summary>
    Private Function ImportClients(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Clients")
                ' This extra DoEvents happens only before the first client table. RefreshStatus
                ' already calls DoEvents before every table.
                Application.DoEvents()
                ' The order Client, Contact, Objet is also the save order in UpdateClients.
                iResultImpComClient = .ImportComClient()
                SetImportItem(iResultImpComClient)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Contacts")
                iResultImpComContact = .ImportComContact()
                SetImportItem(iResultImpComContact)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste Objets")
                iResultImpComObjet = .ImportComObjet()
                SetImportItem(iResultImpComObjet)
            End If
        End With

        ' NotDataSource counts toward progress in SetImportItem, but it still makes this return
        ' False. A False result means Import never calls UpdateClients, so none of the three
        ' tables is saved even when the other two imported with Success. Every Import group below
        ' follows the same all-or-nothing rule.
        If iResultImpComClient = ImportDataResult.Success And iResultImpComContact = ImportDataResult.Success And iResultImpComObjet = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads five material tables in a fixed order, which UpdateMateriel also follows when saving.
    ''' </summary>
    Private Function ImportMateriel(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Entêtes")
                iResultImpMatEntête = .ImportMatEntête()
                SetImportItem(iResultImpMatEntête)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste des Références")
                iResultImpMatReference = .ImportMatReference()
                SetImportItem(iResultImpMatReference)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste Materiel")
                iResultImpMatMateriel = .ImportMatMateriel()
                SetImportItem(iResultImpMatMateriel)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste Prefabrication")
                iResultImpMatPrefabrication = .ImportMatPrefabrication()
                SetImportItem(iResultImpMatPrefabrication)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste de débitage")
                iResultImpMatDebitage = .ImportMatDebitage()
                SetImportItem(iResultImpMatDebitage)
            End If

        End With

        ' Example: Entête, Référence, Materiel and Prefabrication return Success and Debitage
        ' returns NotDataSource. NbToUpdate grows by 5, but this returns False, so none of the
        ' five tables is saved.
        If iResultImpMatEntête = ImportDataResult.Success And iResultImpMatReference = ImportDataResult.Success And iResultImpMatMateriel = ImportDataResult.Success And iResultImpMatPrefabrication = ImportDataResult.Success And iResultImpMatDebitage = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads each list followed by its options list, six tables in all. UpdateInsert saves them in
    ''' this same sequence.
    ''' </summary>
    Private Function ImportInsert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation de la liste Materiel")
                iResultImpInsMateriel = .ImportInsMateriel()
                SetImportItem(iResultImpInsMateriel)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Options de la liste Materiel")
                iResultImpInsOptMateriel = .ImportInsOptMateriel()
                SetImportItem(iResultImpInsOptMateriel)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste de Types")
                iResultImpInsType = .ImportInsType()
                SetImportItem(iResultImpInsType)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Options de la liste de Types")
                iResultImpInsOptType = .ImportInsOptType()
                SetImportItem(iResultImpInsOptType)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste de Types Symboles")
                iResultImpInsTypeSymbole = .ImportInsTypeSymbole()
                SetImportItem(iResultImpInsTypeSymbole)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Options de la liste des Types Symboles")
                iResultImpInsOptTypeSymbole = .ImportInsOptTypeSymbole()
                SetImportItem(iResultImpInsOptTypeSymbole)
            End If
        End With

        If iResultImpInsMateriel = ImportDataResult.Success And iResultImpInsOptMateriel = ImportDataResult.Success And iResultImpInsOptType = ImportDataResult.Success And iResultImpInsType = ImportDataResult.Success And iResultImpInsTypeSymbole = ImportDataResult.Success And iResultImpInsOptTypeSymbole = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Two symbol tables. Both must be Success before UpdateInsReference is called.
    ''' </summary>
    Private Function ImportInsReference(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Références d'Article de Symbole")
                iResultImpInsReferenceArticle = .ImportInsReferenceArticle()
                SetImportItem(iResultImpInsReferenceArticle)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Options d'insertion de Symbole")
                iResultImpInsOptListInsert = .ImportInsOptListInsert()
                SetImportItem(iResultImpInsOptListInsert)
            End If

        End With

        If iResultImpInsReferenceArticle = ImportDataResult.Success And iResultImpInsOptListInsert = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Called only from Import's version-matched branch, so these two tables are never read for
    ''' other source versions.
    ''' </summary>
    Private Function ImportCotes(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Cotes Eléments")
                iResultImpmCsl_Cotes = .ImportmCsl_Cotes()
                SetImportItem(iResultImpmCsl_Cotes)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Cotes Radiateurs")
                iResultImpmRad_Cotes = .ImportmRad_Cotes()
                SetImportItem(iResultImpmRad_Cotes)
            End If
        End With

        ' Example: Csl returns Success and Rad returns an error. This returns False,
        ' gResultUpdateCotes becomes False, and SetImportItem has already shown the Rad error.
        If iResultImpmCsl_Cotes = ImportDataResult.Success And iResultImpmRad_Cotes = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Groups first, then their detail rows. UpdateLayersIsol saves them in the same order.
    ''' </summary>
    Private Function ImportLayersIsol(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des groupes d'isolements des Calques")
                iResultImpLayersGrpIsol = .ImportLayersGrpIsol()
                SetImportItem(iResultImpLayersGrpIsol)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation du détail des groupes d'isolements des Calques")
                iResultImpLayersNameIsol = .ImportLayersNameIsol()
                SetImportItem(iResultImpLayersNameIsol)
            End If

        End With

        If iResultImpLayersGrpIsol = ImportDataResult.Success And iResultImpLayersNameIsol = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Models first, then the converter's layers. UpdateLayersConvert saves them in the same order.
    ''' </summary>
    Private Function ImportLayersConvert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Modèles du convertisseur de Calques")
                iResultImpLyConvert_Model = .ImportLyConvert_Model()
                SetImportItem(iResultImpLyConvert_Model)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des calques du convertisseur de Calques")
                iResultImpLyConvert = .ImportLyConvert()
                SetImportItem(iResultImpLyConvert)
            End If
        End With

        If iResultImpLyConvert_Model = ImportDataResult.Success And iResultImpLyConvert = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads Groupe, Alias, Groupe_Alias and Categorie. All four must be Success for UpdateCadNorm
    ''' to be called.
    ''' </summary>
    Private Function ImportCadNorm(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Groupes de CadNorm")
                iResultImpCadNorm_Groupe = .ImportCadNorm_Groupe()
                SetImportItem(iResultImpCadNorm_Groupe)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Alias de CadNorm")
                iResultImpCadNorm_Alias = .ImportCadNorm_Alias()
                SetImportItem(iResultImpCadNorm_Alias)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Groupes d'Alias de CadNorm")
                iResultImpCadNorm_Groupe_Alias = .ImportCadNorm_Groupe_Alias()
                SetImportItem(iResultImpCadNorm_Groupe_Alias)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Categorie de CadNorm")
                iResultImpCadNorm_Categorie = .ImportCadNorm_Categorie()
                SetImportItem(iResultImpCadNorm_Categorie)
            End If

        End With

        If iResultImpCadNorm_Groupe = ImportDataResult.Success And iResultImpCadNorm_Alias = ImportDataResult.Success And
            iResultImpCadNorm_Groupe_Alias = ImportDataResult.Success And iResultImpCadNorm_Categorie = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Three tables read in order: types, type list, calibration. UpdatePrpObjets saves them in the
    ''' same order.
    ''' </summary>
    Private Function ImportPrpObjets(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Types d'Objets")
                iResultImpPrpObjetsTypes = .ImportPrpObjectsTypes()
                SetImportItem(iResultImpPrpObjetsTypes)
            End If
            If m_StopImport = False Then
                RefreshStatus("Importation de la liste de Types d'Objets")
                iResultImpPrpObjetType = .ImportPrpObjectType()
                SetImportItem(iResultImpPrpObjetType)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation de la liste de Calibrage")
                iResultImpPrpCalibrage = .ImportPrpCalibrage()
                SetImportItem(iResultImpPrpCalibrage)
            End If
        End With

        If iResultImpPrpObjetsTypes = ImportDataResult.Success And iResultImpPrpObjetType = ImportDataResult.Success And iResultImpPrpCalibrage = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Six property tables, three Pe followed by three Silent. All six must be Success for
    ''' UpdatePrpObjetsEU to be called.
    ''' </summary>
    Private Function ImportPrpObjetsEU(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Tuyaux Pe")
                iResultImpPrp_EuTpe = .ImportPrp_EuTpe()
                SetImportItem(iResultImpPrp_EuTpe)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Manchons Pe")
                iResultImpPrp_EuTpeManchon = .ImportPrp_EuTpeManchon()
                SetImportItem(iResultImpPrp_EuTpeManchon)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Unions Pe")
                iResultImpPrp_EuTpeUnion = .ImportPrp_EuTpeUnion()
                SetImportItem(iResultImpPrp_EuTpeUnion)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Tuyaux Silent")
                iResultImpPrp_EuTpeSilent = .ImportPrp_EuTpeSilent()
                SetImportItem(iResultImpPrp_EuTpeSilent)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Manchons Silent")
                iResultImpPrp_EuTpeSilentManchon = .ImportPrp_EuTpeSilentManchon()
                SetImportItem(iResultImpPrp_EuTpeSilentManchon)
            End If

            If m_StopImport = False Then
                RefreshStatus("Importation des Propriétés des Unions Silent")
                iResultImpPrp_EuTpeSilentUnion = .ImportPrp_EuTpeSilentUnion()
                SetImportItem(iResultImpPrp_EuTpeSilentUnion)
            End If

        End With

        If iResultImpPrp_EuTpe = ImportDataResult.Success And _
            iResultImpPrp_EuTpeManchon = ImportDataResult.Success And _
            iResultImpPrp_EuTpeUnion = ImportDataResult.Success And _
            iResultImpPrp_EuTpeSilent = ImportDataResult.Success And _
            iResultImpPrp_EuTpeSilentManchon = ImportDataResult.Success And _
            iResultImpPrp_EuTpeSilentUnion = ImportDataResult.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Success and NotDataSource both count one table toward NbToUpdate. Any other result is passed
    ''' to CsImportShared.MsgImportDataResult and not counted.
    ''' </summary>
    Private Sub SetImportItem(ByVal iResultImp As ImportDataResult)
        Select Case iResultImp
            Case ImportDataResult.Success, ImportDataResult.NotDataSource
                NbToUpdate += 1
            Case Else
                ' Shows one message per failed table. Import then goes on with the next table and
                ' the next item.
                Call CsImportShared.MsgImportDataResult(iResultImp)
        End Select
    End Sub
#End Region

#Region "Save Datas"
    ''' <summary>
    ''' Import calls this only after ImportClients returned True. On that path every table result
    ''' checked here is Success, so only m_StopImport can skip a table.
    ''' </summary>
    Private Function UpdateClients(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            ' Each table is saved only when its own import returned Success. m_StopImport is
            ' checked before every table, so a stop takes effect between tables.
            If m_StopImport = False AndAlso iResultImpComClient = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Clients")
                iResultUpdateComClient = .UpdateComClient(ShowMessage)
                SetUpdateItem(iResultUpdateComClient)
            End If
            If m_StopImport = False AndAlso iResultImpComContact = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Contacts")
                iResultUpdateComContact = .UpdateComContact(ShowMessage)
                SetUpdateItem(iResultUpdateComContact)
            End If
            If m_StopImport = False AndAlso iResultImpComObjet = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Objects")
                iResultUpdateComObjet = .UpdateComObjet(ShowMessage)
                SetUpdateItem(iResultUpdateComObjet)
            End If
        End With

        ' Result fields not assigned in this call keep their value from an earlier call, which is
        ' False on the first run.
        Return iResultUpdateComClient And iResultUpdateComContact And iResultUpdateComObjet
    End Function
    ''' <summary>
    ''' Saves the material tables in the same order ImportMateriel read them, each one gated on its
    ''' own import result.
    ''' </summary>
    Private Function UpdateMateriel(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpMatEntête = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Entête")
                iResultUpdateMatEntête = .UpdateMatEntête(ShowMessage)
                SetUpdateItem(iResultUpdateMatEntête)
            End If

            If m_StopImport = False AndAlso iResultImpMatReference = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste des Références")
                iResultUpdateMatReference = .UpdateMatReference(ShowMessage)
                SetUpdateItem(iResultUpdateMatReference)
            End If

            If m_StopImport = False AndAlso iResultImpMatMateriel = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste Materiel")
                iResultUpdateMatMateriel = .UpdateMatMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateMatMateriel)
            End If

            If m_StopImport = False AndAlso iResultImpMatPrefabrication = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste Préfabrication")
                iResultUpdateMatPrefabrication = .UpdateMatPrefabrication(ShowMessage)
                SetUpdateItem(iResultUpdateMatPrefabrication)
            End If

            If m_StopImport = False AndAlso iResultImpMatDebitage = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste de débitage")
                iResultUpdateMatDebitage = .UpdateMatDebitage(ShowMessage)
                SetUpdateItem(iResultUpdateMatPrefabrication)
            End If
        End With

        Return iResultUpdateMatEntête And iResultUpdateMatMateriel And iResultUpdateMatPrefabrication
    End Function
    ''' <summary>
    ''' The six saves follow the list-then-options order used by ImportInsert.
    ''' </summary>
    Private Function UpdateInsert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpInsMateriel = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste Materiel")
                iResultUpdateInsMateriel = .UpdateInsMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateInsMateriel)
            End If

            If m_StopImport = False AndAlso iResultImpInsOptMateriel = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Options de la liste Materiel")
                iResultUpdateInsOptMateriel = .UpdateInsOptMateriel(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptMateriel)
            End If

            If m_StopImport = False AndAlso iResultImpInsType = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste de Type")
                iResultUpdateInsType = .UpdateInsType(ShowMessage)
                SetUpdateItem(iResultUpdateInsType)
            End If

            If m_StopImport = False AndAlso iResultImpInsOptType = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Options de la liste de Type")
                iResultUpdateInsOptType = .UpdateInsOptType(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptType)
            End If

            If m_StopImport = False AndAlso iResultImpInsTypeSymbole = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste de Type Symbole")
                iResultUpdateInsTypeSymbole = .UpdateInsTypeSymbole(ShowMessage)
                SetUpdateItem(iResultUpdateInsTypeSymbole)
            End If

            If m_StopImport = False AndAlso iResultImpInsOptTypeSymbole = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Options de la liste de Type Symbole")
                iResultUpdateInsOptTypeSymbole = .UpdateInsOptTypeSymbole(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptTypeSymbole)
            End If
        End With

        ' Import does not use this return value. Only NbUpdated and the bar reflect the saves.
        Return iResultUpdateInsMateriel And iResultUpdateInsType And iResultUpdateInsTypeSymbole And iResultUpdateInsOptMateriel And iResultUpdateInsOptType And iResultUpdateInsOptTypeSymbole
    End Function
    ''' <summary>
    ''' Saves the two symbol tables in the order ImportInsReference read them.
    ''' </summary>
    Private Function UpdateInsReference(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpInsReferenceArticle = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Références d'Article de Symbole")
                iResultUpdateInsReferenceArticle = .UpdateInsReferenceArticle(ShowMessage)
                SetUpdateItem(iResultUpdateInsReferenceArticle)
            End If

            If m_StopImport = False AndAlso iResultImpInsOptListInsert = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Options d'insertion de Symbole")
                iResultUpdateInsOptListInsert = .UpdateInsOptListInsert(ShowMessage)
                SetUpdateItem(iResultUpdateInsOptListInsert)
            End If
        End With


        Return iResultUpdateInsReferenceArticle And iResultUpdateInsOptListInsert
    End Function
    ''' <summary>
    ''' Reached only when both Cotes tables imported with Success, which also means the source
    ''' version matched.
    ''' </summary>
    Private Function UpdateCotes(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpmCsl_Cotes = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Cotes Eléments")
                iResultUpdatemCsl_Cotes = .UpdatemCsl_Cotes(ShowMessage)
                SetUpdateItem(iResultUpdatemCsl_Cotes)
            End If
            If m_StopImport = False AndAlso iResultImpmRad_Cotes = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Cotes Radiateurs")
                iResultUpdatemRad_Cotes = .UpdatemRad_Cotes(ShowMessage)
                SetUpdateItem(iResultUpdatemRad_Cotes)
            End If
        End With

        Return iResultUpdatemCsl_Cotes And iResultUpdatemRad_Cotes
    End Function
    ''' <summary>
    ''' Saves groups before their detail rows, matching the import order.
    ''' </summary>
    Private Function UpdateLayersIsol(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpLayersGrpIsol = ImportDataResult.Success Then
                RefreshStatus("Enregistre les groupes d'isolements des Calques ")
                iResultUpdateLayersGrpIsol = .UpdateLayersGrpIsol(ShowMessage)
                SetUpdateItem(iResultUpdateLayersGrpIsol)
            End If
            If m_StopImport = False AndAlso iResultImpLayersNameIsol = ImportDataResult.Success Then
                RefreshStatus("Enregistre le détail des groupes d'isolements des Calques")
                iResultUpdateLayersNameIsol = .UpdateLayersNameIsol(ShowMessage)
                SetUpdateItem(iResultUpdateLayersNameIsol)
            End If
        End With

        Return iResultUpdateLayersGrpIsol And iResultUpdateLayersNameIsol
    End Function
    ''' <summary>
    ''' Saves the models before the converter's layers, matching the import order.
    ''' </summary>
    Private Function UpdateLayersConvert(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpLyConvert_Model = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Modèles du convertisseur de Calques")
                iResultUpdateLyConvert_Model = .UpdateLyConvert_Model(ShowMessage)
                SetUpdateItem(iResultUpdateLyConvert_Model)
            End If
            If m_StopImport = False AndAlso iResultImpLyConvert = ImportDataResult.Success Then
                RefreshStatus("Enregistre les calques du convertisseur de Calques")
                iResultUpdateLyConvert = .UpdateLyConvert(ShowMessage)
                SetUpdateItem(iResultUpdateLyConvert)
            End If
        End With

        Return iResultUpdateLyConvert_Model And iResultUpdateLyConvert
    End Function
    Private Function UpdateCadNorm(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            ' The save order here is Categorie, Alias, Groupe, then Groupe_Alias, which is not the
            ' order used by ImportCadNorm.
            If m_StopImport = False AndAlso iResultImpCadNorm_Categorie = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Categorie de CadNorm")
                iResultUpdateCadNorm_Categorie = .UpdateCadNorm_Categorie(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Categorie)
            End If

            If m_StopImport = False AndAlso iResultImpCadNorm_Alias = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Alias de CadNorm")
                iResultUpdateCadNorm_Alias = .UpdateCadNorm_Alias(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Alias)
            End If

            If m_StopImport = False AndAlso iResultImpCadNorm_Groupe = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Groupes CadNorm")
                iResultUpdateCadNorm_Groupe = .UpdateCadNorm_Groupe(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Groupe)
            End If

            If m_StopImport = False AndAlso iResultImpCadNorm_Groupe_Alias = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Groupe d'Alias CadNorm")
                iResultUpdateCadNorm_Groupe_Alias = .UpdateCadNorm_Groupe_Alias(ShowMessage)
                SetUpdateItem(iResultUpdateCadNorm_Groupe_Alias)
            End If

        End With

        Return iResultUpdateCadNorm_Groupe And iResultUpdateCadNorm_Alias
    End Function
    ''' <summary>
    ''' Saves the three tables in the order ImportPrpObjets read them.
    ''' </summary>
    Private Function UpdatePrpObjets(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpPrpObjetsTypes = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Types d'Objets")
                iResultUpdatePrpObjetsTypes = .UpdatePrpObjectsTypes(ShowMessage)
                SetUpdateItem(iResultUpdatePrpObjetsTypes)
            End If
            If m_StopImport = False AndAlso iResultImpPrpObjetType = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste de Types d'Objets")
                iResultUpdatePrpObjetType = .UpdatePrpObjectType(ShowMessage)
                SetUpdateItem(iResultUpdatePrpObjetType)
            End If

            If m_StopImport = False AndAlso iResultImpPrpCalibrage = ImportDataResult.Success Then
                RefreshStatus("Enregistre la liste de Calibrage")
                iResultUpdatePrpCalibrage = .UpdatePrpCalibrage(ShowMessage)
                SetUpdateItem(iResultUpdatePrpCalibrage)
            End If
        End With

        Return iResultUpdatePrpObjetsTypes And iResultUpdatePrpObjetType And iResultUpdatePrpCalibrage
    End Function
    ''' <summary>
    ''' Saves the three Pe tables, then the three Silent tables, each only when its own import
    ''' returned Success.
    ''' </summary>
    Private Function UpdatePrpObjetsEU(ByVal ImportObj As CsImportData, ByVal ShowMessage As Boolean) As Boolean
        With ImportObj
            If m_StopImport = False AndAlso iResultImpPrp_EuTpe = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Tuyaux Pe")
                iResultUpdatePrp_EuTpe = .UpdatePrp_EuTpe(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpe)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeManchon = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Manchons Pe")
                iResultUpdatePrp_EuTpeManchon = .UpdatePrp_EuTpeManchon(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeManchon)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeUnion = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Unions Pe")
                iResultUpdatePrp_EuTpeUnion = .UpdatePrp_EuTpeUnion(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeUnion)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilent = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Tuyaux Silent")
                iResultUpdatePrp_EuTpeSilent = .UpdatePrp_EuTpeSilent(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilent)
            End If

            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilentManchon = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Manchons Silent")
                iResultUpdatePrp_EuTpeSilentManchon = .UpdatePrp_EuTpeSilentManchon(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilentManchon)
            End If
            If m_StopImport = False AndAlso iResultImpPrp_EuTpeSilentUnion = ImportDataResult.Success Then
                RefreshStatus("Enregistre les Propriétés des Unions Silent")
                iResultUpdatePrp_EuTpeSilentUnion = .UpdatePrp_EuTpeSilentUnion(ShowMessage)
                SetUpdateItem(iResultUpdatePrp_EuTpeSilentUnion)
            End If

        End With


        Return iResultUpdatePrp_EuTpe And iResultUpdatePrp_EuTpeManchon And iResultUpdatePrp_EuTpeUnion And iResultUpdatePrp_EuTpeSilent And iResultUpdatePrp_EuTpeSilentManchon And iResultUpdatePrp_EuTpeSilentUnion
    End Function
    ''' <summary>
    ''' NbUpdated counts save calls, one per table, whatever the result passed in.
    ''' </summary>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)
        NbUpdated += 1
    End Sub
#End Region

#Region "Init  ImportColl Default"
    ''' <summary>
    ''' Builds the default list of seven items, all with ImportFlag True, in this order: Client,
    ''' Materiel, Gestion Symbole, Cotes, LayersIsol, PrpObjets, InsReference. Call it before the
    ''' form is shown when no other collection is supplied.
    ''' </summary>
    Public Sub InitNewImportColl()
        Dim eImpoItem As ImportItem = New ImportItem
        Dim eImportColl As ImportColl = New ImportColl

        ' ImportName must equal one of the keys tested in Import for the item to do anything,
        ' compared without regard to case.
        eImpoItem.Key = "Client"
        ' Key and ImportName get the same text on every item. Only ImportName is read by Import.
        eImpoItem.ImportName = "Client"
        eImpoItem.ImportDésignation = "Importation des Clients"
        ' With ImportFlag True, Import runs this item. A caller can set it to False to skip the
        ' item without removing it.
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des Clients"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        ' Each entry gets its own ImportItem instance.
        eImpoItem = New ImportItem
        eImpoItem.Key = "Materiel"
        eImpoItem.ImportName = "Materiel"
        eImpoItem.ImportDésignation = "Importation de la Sortie de Materiel"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation de la Sortie de Materiel"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        eImpoItem = New ImportItem
        eImpoItem.Key = "Gestion Symbole"
        eImpoItem.ImportName = "Gestion Symbole"
        eImpoItem.ImportDésignation = "Importation des listes de la gestion de symbole"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des liste de la gestion de symbole"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        ' Cotes is in the default set, but its tables are read only for the two source versions
        ' checked in Import.
        eImpoItem = New ImportItem
        eImpoItem.Key = "Cotes"
        eImpoItem.ImportName = "Cotes"
        eImpoItem.ImportDésignation = "Importation des listes de Cotes"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des liste de Cotes"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        eImpoItem = New ImportItem
        eImpoItem.Key = "LayersIsol"
        eImpoItem.ImportName = "LayersIsol"
        eImpoItem.ImportDésignation = "Importation des groupes d'isolements des Calques"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des groupes d'isolements des Calques"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        eImpoItem = New ImportItem
        eImpoItem.Key = "PrpObjets"
        eImpoItem.ImportName = "PrpObjets"
        eImpoItem.ImportDésignation = "Importation des Propriétés d'Objets"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des Propriétés d'Objets"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        ' Added last, so InsReference is imported after PrpObjets, although the save phase saves
        ' it fourth.
        eImpoItem = New ImportItem
        eImpoItem.Key = "InsReference"
        eImpoItem.ImportName = "InsReference"
        eImpoItem.ImportDésignation = "Importation des Références de Symbole"
        eImpoItem.ImportFlag = True
        eImpoItem.MsgTitle = "Import les données SELREVEL"
        eImpoItem.MsgItem = "Importation des Références de Symbole"
        eImpoItem.MsgSubItem = ""
        eImportColl.Add(eImpoItem)

        ' Replaces any collection set earlier.
        m_ImportColl = eImportColl

    End Sub

#End Region
    ''' <summary>
    ''' DoEvents lets the form repaint between long synchronous steps. It also processes any other
    ''' queued messages while the import is running.
    ''' </summary>
    Private Sub RefreshStatus(ByVal eStatus As String)
        ' Import passes an empty string before each group. This blanks the label until the group's
        ' helper sets the text for its first table.
        Status.Text = eStatus
        ProgressBar.Refresh()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Replaces any previous source connection and version on every call.
    ''' </summary>
    Private Function CtrlOleDbSource() As ImportDataResult
        Dim mInitDataResult As ImportDataResult = ImportDataResult.Success

        m_DbSourceDataOleDbConnection = Nothing
        m_DbSourceVersion = String.Empty

        ' An empty name opens the default connection and adopts its DataSource as the source name.
        If m_DbSourceName = String.Empty Then
            ' The constructor never reaches this branch, because CtrlBaseSource calls this method
            ' only for an existing, non-empty path.
            m_DbSourceDataOleDbConnection = New CsDatasOleDbConnection(True)
            m_DbSourceName = m_DbSourceDataOleDbConnection.Connection.DataSource

        Else
            m_DbSourceDataOleDbConnection = New CsDatasOleDbConnection(m_DbSourceName, False, True)
        End If

        m_DbSourceName = m_DbSourceName

        ' The version is read only from a valid database and otherwise stays String.Empty.
        ' Import's Cotes step selects on this value.
        If m_DbSourceDataOleDbConnection.DataBaseIsValid = False Then
            ' The invalid connection object is kept in the field. CtrlBaseSource passes
            ' NotDataSource back to the constructor, which then leaves InitImport False.
            Return ImportDataResult.NotDataSource
        Else
            m_DbSourceVersion = m_DbSourceDataOleDbConnection.VersionDataBase
            Return mInitDataResult
        End If
    End Function


    ''' <summary>
    ''' Replaces any previous target connection and version on every call.
    ''' </summary>
    Private Function CtrlOleDbCible() As ImportDataResult
        Dim mInitDataResult As ImportDataResult = ImportDataResult.Success

        m_DbCibleDataOleDbConnection = Nothing
        m_DbCibleVersion = String.Empty

        ' An empty name opens the default connection and adopts its DataSource as the target name.
        ' That name is the one shown by Shown and compared in CtrlBaseSource.
        If m_DbCibleName = String.Empty Then
            ' When GetRegValues left the target name empty, as in case 0 and the cases that clear
            ' both names, the target is this default connection.
            m_DbCibleDataOleDbConnection = New CsDatasOleDbConnection(True)
            m_DbCibleName = m_DbCibleDataOleDbConnection.Connection.DataSource
        Else
            m_DbCibleDataOleDbConnection = New CsDatasOleDbConnection(m_DbCibleName, False, True)
        End If

        m_DbCibleName = m_DbCibleName

        ' NotDataCible stops the constructor before the source is checked.
        If m_DbCibleDataOleDbConnection.DataBaseIsValid = False Then
            Return ImportDataResult.NotDataCible
        Else
            ' The version is read only from a valid target and is handed to CsImportData by
            ' Import.
            m_DbCibleVersion = m_DbCibleDataOleDbConnection.VersionDataBase
            Return mInitDataResult
        End If
    End Function
End Class
