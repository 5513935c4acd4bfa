' Manages the symbol-insertion form's public settings, its saved state in the registry, and the
' linked selection of Materiel, Type and TypeSymbole grids. Setting the CFC property, or calling
' RefreshCFC, runs SetCFCMateriel. That filters BdsMateriel by CFC and restores the last Materiel
' from the registry or falls back to the first row. It then calls SetGridMateriel, which restores
' the last Type and continues into SetGridType. Saved choices live under nested keys
' SSINSERT\<CFC>\<Materiel>\<Type>, written by SetLastSelected and read by GetLastSelected. Grid
' events are switched off with SetEventsGrids while selections are changed in code, and handlers
' also return early when DisabledEvents is set. Option Compare Text makes every string = and <>
' and Select Case in this file case-insensitive.
Option Compare Text

Imports System.IO

Imports MelviBex
Imports MelviBex.CsRegistre
Imports MelviBex.CsFileFolder

Imports TelreNex
Imports TelreNex.DsPinsert

Imports CalriBexInfragisticsShared

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class CFInsertSym
    Inherits System.Windows.Forms.Form

#Region " IComparer, IEquatable ..."

#End Region

#Region " Members "

#Region " Private "

#End Region

#Region " Members Event "

#End Region

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Adds a pIns_Opt_Materiel row for the current CFC and Materiel pair, but only after LoadDatas
    ''' has succeeded and while m_NewMateriel is False. It copies FolderPath, IsSoudure and
    ''' InsItemName from m_CurMaterielRow, so that row must already describe m_CurMateriel. Any
    ''' exception is reported in a message box rather than passed on.
    ''' </summary>
    Private Sub SetNewOptMateriel()
        Try
            If m_DataLoaded And m_NewMateriel = False Then
                ' Rows.Contains with an object array searches the table's primary key, so the key
                ' must be (CFC, Materiel) in this order; an existing pair is skipped and no
                ' duplicate is added.
                If Not Ds_Pinsert.pIns_Opt_Materiel.Rows.Contains(New Object() {m_CurCFC, m_CurMateriel}) Then
                    Dim BdTable As DataTable = Ds_Pinsert.pIns_Opt_Materiel
                    Dim BdNewRow As DsPinsert.pIns_Opt_MaterielRow
                    BdNewRow = BdTable.NewRow()
                    BdNewRow.CFC = m_CurCFC
                    BdNewRow.Materiel = m_CurMateriel
                    BdNewRow.FolderPath = m_CurMaterielRow.FolderPath
                    BdNewRow.IsSoudure = m_CurMaterielRow.IsSoudure
                    BdNewRow.InsItemName = m_CurMaterielRow.InsItemName
                    ' The new row is in the table before UpdateDatas is called.
                    BdTable.Rows.Add(BdNewRow)
                    UpdateDatas()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "SetNewOptMateriel Error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike SetEventsGrids, this also switches GridFiles events on or off, so it covers four
    ''' grids instead of three.
    ''' </summary>
    Private Sub EnabledNew(ByVal Enabled As Boolean)
        LstMateriel.EventManager.AllEventsEnabled = Enabled
        GridType.EventManager.AllEventsEnabled = Enabled
        GridTypeSymbole.EventManager.AllEventsEnabled = Enabled
        GridFiles.EventManager.AllEventsEnabled = Enabled
    End Sub

#End Region 'Private Methods

#Region " Handles BdsListInsert "

    ''' <summary>
    ''' BdsListInsert CurrentChanged
    ''' </summary>
    Private Sub BdsListInsert_CurrentChanged _
        (ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BdsListInsert.CurrentChanged, _
        BdsListInsertToOptions.CurrentChanged

        ' One handler serves both binding sources; DataMember tells them apart, and DirectCast
        ' throws if any other kind of sender is wired in.
        Dim BindSrc As BindingSource = DirectCast(sender, BindingSource)
        Console.WriteLine("BdsListInsert CurrentChanged : " & BindSrc.DataMember)

        Select Case BindSrc.DataMember
            Case "pIns_ListInsert"
                ' A change of the main insert row also clears the option row, which stays Nothing
                ' until BdsListInsertToOptions reports its own current item.
                m_CurListInsertRow = Nothing
                m_CurOptListInsertRow = Nothing

                Dim RowView As DataRowView
                RowView = DirectCast(BindSrc.Current, DataRowView)
                ' Current is Nothing when the list is empty or has no position; the fields then
                ' stay Nothing.
                If Not IsNothing(RowView) Then
                    m_CurListInsertRow = DirectCast(RowView.Row, DsPinsert.Pins_ListInsertRow)
                    Dim IsExist As Boolean = IsNothing(m_CurListInsertRow)
                    Console.WriteLine("FolderPath : " & m_CurListInsertRow.FolderPath)
                    Console.WriteLine("DwgName : " & m_CurListInsertRow.DwgName)
                End If

            Case "ListInsertToOptions"
                ' This branch resets only the option row and leaves m_CurListInsertRow as it was.
                m_CurOptListInsertRow = Nothing

                Dim RowView As DataRowView
                RowView = DirectCast(BindSrc.Current, DataRowView)
                If Not IsNothing(RowView) Then
                    m_CurOptListInsertRow = DirectCast(RowView.Row, DsPinsert.pIns_Opt_ListInsertRow)
                    Dim IsExist As Boolean = IsNothing(m_CurOptListInsertRow)
                    Console.WriteLine("OSMODE : " & m_CurOptListInsertRow.OSMODE.ToString)
                    Console.WriteLine("POLARANG : " & m_CurOptListInsertRow.POLARANG.ToString)
                End If
        End Select

    End Sub

#End Region 'Handles BdsListInsert

#Region " Properties "

    Public Property Tarif() As String
        Get
            Return m_DefTarif
        End Get
        Set(ByVal Value As String)
            m_DefTarif = Value
        End Set
    End Property

    ''' <summary>
    ''' DataSet Datas
    ''' </summary>
    ''' <value>Ds_Pinsert</value>
    Public Property DataSet_Datas() As DataSet
        Get
            Return Ds_Pinsert
        End Get
        Set(ByVal Value As DataSet)
            ' The setter does not store Value itself: LoadDatas does the loading, and its Boolean
            ' result becomes m_DataLoaded, which gates SetNewOptMateriel. The getter returns
            ' whatever Ds_Pinsert holds after that.
            m_DataLoaded = LoadDatas(Value)
        End Set
    End Property

    ''' <summary>
    ''' CadNorm Datas
    ''' </summary>
    Public Property DataSet_CadNorm() As DsAcCadNorm
        Get
            Return Ds_CadNorm
        End Get
        Set(ByVal Value As DsAcCadNorm)
            ' As with DataSet_Datas, loading is handed to LoadCadNormDatas and the getter returns
            ' Ds_CadNorm.
            LoadCadNormDatas(Value)
        End Set
    End Property

    ''' <summary>
    ''' Tabs Enabled
    ''' </summary>
    Public Property TabEnabled() As Boolean
        Get
            ' Only the first tab is read or changed; the other tabs keep their own Enabled state.
            Return Tab.Tabs(0).Enabled
        End Get
        Set(ByVal Value As Boolean)
            Tab.Tabs(0).Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Handle Document
    ''' </summary>
    Public Property HandleDoc() As System.IntPtr
        Get
            Return m_HandleDoc
        End Get
        Set(ByVal Value As System.IntPtr)
            m_HandleDoc = Value
        End Set
    End Property

    ''' <summary>
    ''' Code CFC 
    ''' </summary>
    Public Property CFC() As String
        Get
            Return m_CurCFC
        End Get
        Set(ByVal Value As String)
            ' The filter cascade is rebuilt only when the code changes or no code is set yet. For
            ' example, with current "SS_S", setting "SS_E" reruns SetCFCMateriel, but setting
            ' "ss_s" counts as equal under Option Compare Text and only refreshes the button.
            If Value <> m_CurCFC Or m_CurCFC = "" Then
                m_CurCFC = Value
                ' The toolbar button key is "Btn" followed by the code, for example "BtnSS_S".
                BtnCFC("Btn" & m_CurCFC, "", True)
                SetCFCMateriel()
            Else
                BtnCFC("Btn" & m_CurCFC, "", True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Type de Vue TypeView: TypeView.VueSup, TypeView.VueAvant ...
    ''' </summary>
    Public Property Vue() As TypeView
        Get
            Return m_CurVue
        End Get
        Set(ByVal Value As TypeView)
            m_CurVue = Value
            ' Each TypeView value maps to its own button key; any value not listed changes no
            ' button.
            Select Case m_CurVue
                Case TypeView.VueSup : BtnVue("BtnVT", TypeView.VueSup)
                Case TypeView.VueAvant : BtnVue("BtnVA", TypeView.VueSup)
                Case TypeView.VueCote : BtnVue("BtnVC", TypeView.VueSup)
                Case TypeView.Detail : BtnVue("BtnVD", TypeView.VueSup)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Nom abrégé du dossier grahique : "Tubes" 
    ''' </summary>
    Public ReadOnly Property FileShortPath() As String
        Get
            Return m_FileShortPath
        End Get
    End Property

    ''' <summary>
    ''' Chemin du dossier grahique : "C:\....\Tubes" 
    ''' </summary>
    Public ReadOnly Property FilePath() As String
        Get
            Return m_FilePath
        End Get
    End Property

    ''' <summary>
    ''' Nom du fichier : "Tube PVC Diam_160" 
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            Return m_FileName
        End Get
    End Property

    ''' <summary>
    ''' Nom du Bloc dynamique en cours : p_Symboles_Diam   
    ''' </summary>
    Public ReadOnly Property DynBlockName() As String
        Get
            Return m_DynBlockName
        End Get
    End Property

    ''' <summary>
    ''' Mode d'autorisation de la FOrm
    ''' </summary>
    ''' <value>ShowModes</value>
    Public Property ShowMode() As ShowModes
        Get
            Return m_ShowMode
        End Get
        Set(ByVal Value As ShowModes)
            m_ShowMode = Value
            ' Any value other than Flottant is treated as the non-floating mode.
            If m_ShowMode = ShowModes.Flottant Then
                SetOptFloatWindow(True)
            Else
                SetOptFloatWindow(False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mode Form Appel Modal ou non-modal
    ''' </summary>
    ''' <value>frmShowMode</value>
    Public Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal Value As frmShowMode)
            m_FormShowMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Mode de récupération de la référence chantier
    ''' </summary>
    Public Property GetRef() As Boolean
        Get
            Return m_GetRef
        End Get
        Set(ByVal Value As Boolean)
            m_GetRef = Value
            ' Keeps the check box in step with the flag; the registry is written later by
            ' SetRegValues, not here.
            OptGetRef.Checked = m_GetRef
        End Set
    End Property

    ''' <summary>
    ''' Materiel courant : "GEBERIT P E"
    ''' </summary>
    Public Property CurMateriel() As String
        Get
            Return m_CurMateriel
        End Get
        Set(ByVal Value As String)
            m_CurMateriel = Value
        End Set
    End Property

    ''' <summary>
    ''' Type courant : "Tubes"
    ''' </summary>
    Public Property CurType() As String
        Get
            Return m_CurType
        End Get
        Set(ByVal Value As String)
            m_CurType = Value
        End Set
    End Property

    ''' <summary>
    ''' TypeSymbole Courant  : "Tube PVC Diam_160"
    ''' </summary>
    Public Property CurTypeSymbole() As String
        Get
            Return m_CurTypeSymbole
        End Get
        Set(ByVal Value As String)
            m_CurTypeSymbole = Value
        End Set
    End Property

    ''' <summary>
    ''' Arguments de l'Event Insert
    ''' </summary>
    Public Property InsertArgs() As InsertEventArgs
        Get
            Return m_InsertArgs
        End Get
        Set(ByVal Value As InsertEventArgs)
            m_InsertArgs = Value
        End Set
    End Property

    Public Property ListDynBlock() As DynBlockListColl
        Get
            Return m_DynBlockList
        End Get
        Set(ByVal Value As DynBlockListColl)
            m_DynBlockList = Value
        End Set
    End Property

    ''' <summary>
    ''' Collection de Layers 
    ''' </summary>
    Public Property LayerColl() As LayerColl
        Get
            Return m_LayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_LayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Masque les fichiers sans typeSymbole  
    ''' </summary>
    Public Property HideNoSymbole() As Boolean
        Get
            Return m_HideNoSymbole
        End Get
        Set(ByVal Value As Boolean)
            m_HideNoSymbole = Value
            ' Both the check box and the context menu item show the same flag, but rows are not
            ' hidden again until SetCFCMateriel calls HiddenEmptyMat.
            CkHideNoSymbole.Checked = Value
            CtxCacheDir.Checked = Value
        End Set
    End Property 'HideNoSymbole

    Public Property EnabledPosZ() As Boolean
        Get
            Return m_EnabledPosZ
        End Get
        Set(ByVal Value As Boolean)
            m_EnabledPosZ = Value
            CkEnabledPositionZ.Checked = Value
            ' Unlike the other properties, this one writes to the registry at once, and
            ' SetRegValues does not save it.
            CsRegistre.SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "EnabledPositionZ", Value, False)
        End Set
    End Property
#End Region

#Region " Loading "

    ''' <summary>
    ''' Set Last Selected Materiel per CFC
    ''' </summary>
    Private Sub SetRegValues()
        ' Per-CFC keys are written only when a CFC is set; Path.Combine builds a subkey such as
        ' "SSINSERT\SS_S".
        If m_CurCFC <> "" Then
            SetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurMateriel", m_CurMateriel, False)
            SetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurType", m_CurType, False)
            SetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurTypeSymbole", m_CurTypeSymbole, False)
            SetRegDWORD(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurVue", CType(m_CurVue, Integer), False)
        End If

        ' Global keys are always written, including CurCFC even when it is empty. EnabledPositionZ
        ' and ControleData are not saved by this method.
        SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "FileExplorerPath", m_FileExplorerPath, False)
        SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "CurCFC", m_CurCFC, False)
        SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "CurMateriel", m_CurMateriel, False)
        SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "CurType", m_CurType, False)
        SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "CurTypeSymbole", m_CurTypeSymbole, False)
        SetRegDWORD(RegRootKey.CurrentUser, "SSINSERT", "CurVue", CType(m_CurVue, Integer), False)
        SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "GetRef", m_GetRef, False)
        SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "RedefinirBloc", m_RedefinirBloc, False)
        SetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "HideNoSymbole", m_HideNoSymbole, False)

    End Sub

    ''' <summary>
    ''' Get RegValues
    ''' </summary>
    Private Sub GetRegValues()

        ' Récupère Mode d'Affichage (Modal, non modal)  : TypeInsert 
        m_ShowMode = CType(GetRegDWORD(RegRootKey.CurrentUser, "SSINSERT", "OptFloatWindow", 0, False), ShowModes)
        ' In floating mode the insert button has DialogResult None, so clicking it leaves the form
        ' open. In normal mode DialogResult OK closes a modally shown form with OK.
        If m_ShowMode = ShowModes.Flottant Then
            BtnInsertSym.DialogResult = DialogResult.None
            StatusBar.Panels("Affichage").Checked = True
            StatusBar.Panels("Affichage").Text = "Flottant"
        Else
            BtnInsertSym.DialogResult = DialogResult.OK
            StatusBar.Panels("Affichage").Checked = False
            StatusBar.Panels("Affichage").Text = "Normal"
        End If

        m_AppPath = CsFileFolder.GetAppPath()
        m_BiblioPath = CsFileFolder.GetBiblioPath()

        ' "SS_S" is the default CFC, so the per-CFC keys below are always read from a subkey under
        ' SSINSERT. Each GetRegSZ default applies when its value is missing.
        If m_CurCFC = "" Then m_CurCFC = "SS_S"
        m_CurMateriel = GetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurMateriel", "GEBERIT PE", False)
        m_CurType = GetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurType", "Coudes", False)
        m_CurTypeSymbole = GetRegSZ(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurTypeSymbole", "Coudes 88.5°", False)
        ' The stored DWORD is cast straight to TypeView, with 0 as the default when the value is
        ' missing.
        m_CurVue = CType(GetRegDWORD(RegRootKey.CurrentUser, Path.Combine("SSINSERT", m_CurCFC), "CurVue", 0, False), TypeView)

        ' RedefinirBloc, HideNoSymbole, EnabledPositionZ and ControleData default to True when the
        ' registry holds no value.
        m_RedefinirBloc = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "RedefinirBloc", True)
        OptRedefinir.Checked = m_RedefinirBloc

        m_HideNoSymbole = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "HideNoSymbole", True)
        CkHideNoSymbole.Checked = m_HideNoSymbole
        CtxCacheDir.Checked = m_HideNoSymbole

        m_EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "EnabledPositionZ", True)
        CkEnabledPositionZ.Checked = m_EnabledPosZ

        m_CtrlDatas = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "ControleData", True)
        CkCtrlDatas.Checked = m_CtrlDatas

        ' SetVue runs only after m_CurVue has been read for the current CFC.
        SetVue()

        ' Must be set before GetRegFileExplorerPath, which reads OptFolderPathSELREVEL.Checked.
        OptFolderPathSELREVEL.Checked = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "OptDirSELREVEL", False)
        GetRegFileExplorerPath()
        LstFolderPath.Text = m_FileExplorerPath

    End Sub

    ''' <summary>
    ''' Fallback order: the stored path if it exists, then the application path (only when
    ''' OptFolderPathSELREVEL is checked and that folder exists), then My Documents.
    ''' </summary>
    Private Sub GetRegFileExplorerPath()
        ' Example fallback: the stored folder was deleted and OptFolderPathSELREVEL is checked, so
        ' the application path is used if it exists; otherwise My Documents is used.
        m_FileExplorerPath = GetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "FileExplorerPath", FileIO.SpecialDirectories.MyDocuments, False)
        If Not Directory.Exists(m_FileExplorerPath) Then
            If OptFolderPathSELREVEL.Checked Then
                Dim CVSPath As String = GetAppPath()
                If Directory.Exists(CVSPath) Then
                    m_FileExplorerPath = CVSPath
                Else
                    m_FileExplorerPath = FileIO.SpecialDirectories.MyDocuments
                End If
            Else
                m_FileExplorerPath = FileIO.SpecialDirectories.MyDocuments
            End If
        End If
    End Sub

#End Region 'Loading

#Region " Refresh "

    ''' <summary>
    ''' Unlike the CFC property, this always assigns the code. It then tries to select the row
    ''' matching the new CFC and the current Materiel among the rows LstMateriel holds at that
    ''' point. SetCFCMateriel then runs in Finally, reapplies the CFC filter and restores the
    ''' registry choice, which can replace the row picked here.
    ''' </summary>
    Public Sub RefreshCFC(ByVal CFC As String)
        Try
            m_CurCFC = CFC
            BtnCFC("Btn" & m_CurCFC, "", True)

            Dim RowsColl As RowsCollection = LstMateriel.Rows
            Dim CurRow As UltraGridRow = Nothing
            If RowsColl.Count > 0 Then
                Dim Ienum As RowEnumerator = RowsColl.GetEnumerator
                While Ienum.MoveNext
                    CurRow = Ienum.Current
                    ' Both cell comparisons are case-insensitive under Option Compare Text, and
                    ' the loop stops at the first matching row.
                    If CurRow.Cells("CFC").Text = m_CurCFC And CurRow.Cells("Materiel").Text = m_CurMateriel Then
                        LstMateriel.SelectedRow = CurRow
                        LstMateriel.ActiveRow = LstMateriel.SelectedRow
                        Exit While
                    End If
                End While
            End If
        Catch ex As Exception

        Finally
            SetCFCMateriel()

        End Try
    End Sub

#End Region

#Region " Materiel CFC Grid "

    ''' <summary>
    ''' Filtre du Materiel par CFC Et Redescend au Type , Type Symbole
    ''' </summary>
    Private Sub SetCFCMateriel()

        ' Disabled Events
        ClearGridFiles()

        ' Grid events are off while the filter and selection change in code, so RowSelected and
        ' AfterRowActivate do not cascade part way. Because the Catch below does not rethrow,
        ' events are always turned back on at the end.
        SetEventsGrids(False)

        ' Filter expression example: CFC "SS_S" gives "CFC='SS_S'".
        BdsMateriel.Filter = "CFC='" & m_CurCFC & "'"

        ' If Materiel not Empty
        Try

            ' When the filter leaves no rows, nothing is selected and the cascade stops, but
            ' CurCFC is still saved below.
            If LstMateriel.Rows.Count > 0 Then
                Dim RegPath As String = "SSINSERT\" & m_CurCFC
                ' Reads the Materiel saved by SetLastSelected("Materiel") under SSINSERT\<CFC>. If
                ' that value is empty or ExistMateriel does not find it, the first row is selected
                ' and its text becomes the current Materiel.
                m_CurMateriel = GetRegSZ(RegRootKey.CurrentUser, RegPath, "LastSelected", "", False)
                If m_CurMateriel = "" Or Not ExistMateriel(m_CurCFC, m_CurMateriel, False) Then
                    LstMateriel.SelectedRow = LstMateriel.Rows(0)
                    LstMateriel.ActiveRow = LstMateriel.SelectedRow
                    m_CurMateriel = LstMateriel.Text
                Else
                    LstMateriel.Text = m_CurMateriel
                End If

                ' Rows for missing folders are hidden after the Materiel has been chosen, so the
                ' chosen row can be one that gets hidden.
                If m_HideNoSymbole Then
                    HiddenEmptyMat()
                End If

                LstMateriel.Refresh()
                ' Continues the cascade from the active Materiel row down to Type.
                SetGridMateriel()

            End If

            SetRegSZ(RegRootKey.CurrentUser, "SSINSERT", "CurCFC", m_CurCFC, False)

        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "SetCFCMateriel Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Enabled Events
        SetEventsGrids(True)

    End Sub

#Region " Materiel EmptyDir "

    ''' <summary>
    ''' Scans every pIns_Materiel row, not only those matching the current CFC filter, and records
    ''' each FolderPath whose SubsPathBiblio folder does not exist. The list is appended to without
    ''' being cleared, so repeated calls can add the same path again; the Contains checks work the
    ''' same either way.
    ''' </summary>
    Private Sub HiddenEmptyMat()
        If BdsMateriel.List.Count > 0 Then
            For Each CurMateriel As DsPinsert.pIns_MaterielRow In Ds_Pinsert.pIns_Materiel.Rows
                If Not Directory.Exists(SubsPathBiblio(CurMateriel.FolderPath)) Then
                    ListEmptyDir.Add(CurMateriel.FolderPath)
                End If
            Next

            HiddenMatRows()
        End If
    End Sub

    Private Sub HiddenMatRows()
        If ListEmptyDir.Count > 0 Then

            ' Grid Mat
            Dim CurGrid As UltraGridRow
            ' List Contains uses ordinary string equality, so Option Compare Text does not apply:
            ' a cell whose FolderPath differs only in case is not hidden.
            Dim Ienum As RowEnumerator = LstMateriel.Rows.GetEnumerator
            While Ienum.MoveNext
                CurGrid = Ienum.Current
                Dim CurPath As String = CurGrid.Cells("FolderPath").Text
                If ListEmptyDir.Contains(CurPath) Then
                    CurGrid.Hidden = True
                End If
            End While

        End If
    End Sub

    ''' <summary>
    ''' This is the opposite of HiddenMatRows: every row is shown again, and rows whose folder is
    ''' missing are colored red instead of hidden.
    ''' </summary>
    Private Sub ShowAllMatRows()
        ' Grid Mat
        Dim CurGrid As UltraGridRow
        Dim Ienum As RowEnumerator = LstMateriel.Rows.GetEnumerator
        While Ienum.MoveNext
            CurGrid = Ienum.Current
            CurGrid.Hidden = False
            Dim CurPath As String = CurGrid.Cells("FolderPath").Text
            If ListEmptyDir.Contains(CurPath) Then
                CurGrid.Appearance.ForeColor = Color.Red
            End If
        End While

    End Sub

#End Region 'Materiel EmptyDir

    ''' <summary>
    ''' SetGridMateriel : Select the active Materiel row
    ''' </summary>
    Private Sub SetGridMateriel()

        ' Works from LstMateriel.ActiveRow and does nothing more when there is none. It saves the
        ' Materiel as last selected, then restores the last Type for that Materiel.
        ClearGridFiles()

        ' Selected
        Try

            Dim GridRow As UltraGridRow = LstMateriel.ActiveRow
            If IsNothing(GridRow) Then Exit Sub

            LstMateriel.SelectedRow = GridRow

            m_CurMateriel = GridRow.Cells("Materiel").Text

            ' m_CurMateriel must be set before this call, because SetLastSelected and
            ' GetLastSelected("Type") both build the Type key from it.
            SetLastSelected("Materiel", m_CurMateriel)
            ' Position of LastSelected Type
            Dim RowPos As Integer = GetLastSelected("Type")
            ' -1 means no Type was saved for this Materiel or the saved one is not in the current
            ' Type list. The files grid is then cleared and the cascade stops here.
            If RowPos = -1 Then
                ClearGridFiles()
                Exit Sub ' <<<<<<<<<<<<<<<<<<<<<
            End If
            ' RowPos is a grid row index from GetLastSelected and is used directly as the
            ' binding-source position; LstMateriel_RowSelected maps it through ListIndex instead.
            ' The two are the same only when grid row order matches list order.
            BdsType.Position = RowPos
            GridType.ActiveRow = GridType.Rows(RowPos)
            SetGridType()

        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "SetGridMateriel Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub 'SetGridMateriel

#End Region 'SetMateriel CFC Grid

#Region "LstMateriel Grid Events"

    Private Sub LstMateriel_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) _
        Handles LstMateriel.InitializeLayout
        Try
            With e.Layout
                .ScrollStyle = ScrollStyle.Immediate
                .ScrollBounds = ScrollBounds.ScrollToLastItem
                .AutoFitStyle = AutoFitStyle.ResizeAllColumns
                ' Every column is hidden first, so any column in the bound schema other than
                ' Materiel stays hidden.
                Dim Iename As ColumnEnumerator = .Bands(0).Columns.GetEnumerator
                While Iename.MoveNext
                    Dim cell As Infragistics.Win.UltraWinGrid.UltraGridColumn = Iename.Current
                    cell.Hidden = True
                End While

                Dim CurCol As UltraGridColumn
                CurCol = .Bands(0).Columns("Materiel") : CurCol.Hidden = False
                ' NoEdit with RowSelect click action lets a click select the whole row without
                ' starting an edit.
                CurCol.Header.Caption = "Matériel" : CurCol.CellActivation = Activation.NoEdit
                CurCol.CellClickAction = CellClickAction.RowSelect : CurCol.CellMultiLine = DefaultableBoolean.False
                CurCol.AllowRowFiltering = DefaultableBoolean.False : CurCol.Width = 100

                With .Override
                End With
                CsApparence.SetGridAppearance(e.Layout, GridApparenceColor.MaterielList, False)
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, _
                "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub ' LstMateriel_InitializeLayout

    Private Sub LstMateriel_InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) _
        Handles LstMateriel.InitializeRow
        ' Hiding rows when they are initialized keeps rows recreated after a filter change hidden,
        ' as long as their path is already in ListEmptyDir.
        If ListEmptyDir.Count > 0 Then
            Dim CurPath As String = e.Row.Cells("FolderPath").Text
            If ListEmptyDir.Contains(CurPath) Then
                e.Row.Hidden = True
            End If
        End If
    End Sub

    Private Sub LstMateriel_RowSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowSelectedEventArgs) _
        Handles LstMateriel.RowSelected
        If DisabledEvents Then Exit Sub ' <<<<<<<<<<<<<<<<<<<<<<<<<<
        Try
            ' The selected row is made active so that ActiveRow, which SetGridMateriel also reads,
            ' points to the same Materiel.
            LstMateriel.ActiveRow = LstMateriel.SelectedRow
            Dim GridRow As UltraGridRow = LstMateriel.ActiveRow
            If IsNothing(GridRow) Then Exit Sub

            m_CurMateriel = GridRow.Cells("Materiel").Text

            SetLastSelected("Materiel", m_CurMateriel)
            ' Position of LastSelected Type
            Dim RowPos As Integer = GetLastSelected("Type")
            If RowPos = -1 Then
                ClearGridFiles()
                Exit Sub ' <<<<<<<<<<<<<<<<<<<<<
            End If
            ' The grid row index from GetLastSelected is turned back into the underlying list
            ' index before it is used as the BdsType position.
            BdsType.Position = GridType.Rows(RowPos).ListIndex
            SetGridType()

        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "SetGridMateriel Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region 'LstMateriel Grid Events

#Region " Handles after row activate/ handles resize"

    ' GridPatch Management
    Private Sub Grid_AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles _
        GridType.AfterRowActivate, GridTypeSymbole.AfterRowActivate, GridFiles.AfterRowActivate

        ' The three grids are told apart by control Name, so renaming a grid makes its activation
        ' do nothing here.
        Dim CurGrid As UltraGrid = DirectCast(sender, UltraGrid)
        If DisabledEvents Then Exit Sub

        Select Case CurGrid.Name
            Case "GridType"
                SetGridType()
            Case "GridTypeSymbole"
                SetGridTypeSymbole()
            Case "GridFiles"
                SetGridFiles()
        End Select

    End Sub

    ''' <summary>
    ''' Covers LstMateriel, GridType and GridTypeSymbole only; GridFiles keeps its events, unlike in
    ''' EnabledNew.
    ''' </summary>
    Private Sub SetEventsGrids(ByVal Enabled As Boolean)
        LstMateriel.EventManager.AllEventsEnabled = Enabled
        GridType.EventManager.AllEventsEnabled = Enabled
        GridTypeSymbole.EventManager.AllEventsEnabled = Enabled
    End Sub

    ''' <summary>
    '''  Return PositionOf Materiel , Type, Typesymbole depend of sSubKey!!
    ''' </summary>
    ''' <param name="sSubKey">Materiel, Type or TypeSymbole</param>
    Private Function GetLastSelected(ByVal sSubKey As String) As Integer
        ' Each level is stored one subkey deeper. Example: CFC "SS_S", Materiel "GEBERIT PE" and
        ' Type "Coudes" give SSINSERT\SS_S\GEBERIT PE\Coudes, whose LastSelected holds the
        ' TypeSymbole.
        Dim LsValue As String = "" : Dim RegPath As String = "SSINSERT\" & m_CurCFC
        Dim Index As Integer
        Select Case sSubKey

            Case "Materiel"
                LsValue = GetRegSZ(RegRootKey.CurrentUser, RegPath, "LastSelected", "", False)
                Dim CollProp As System.ComponentModel.PropertyDescriptorCollection = _
                     BdsMateriel.CurrencyManager.GetItemProperties()
                ' The Materiel case returns the binding-source index as it is, or -1 when Find has
                ' no match, with no mapping to a grid row.
                Index = BdsMateriel.Find(CollProp("Materiel"), LsValue)
                GetLastSelected = Index
            Case "Type"
                LsValue = GetRegSZ(RegRootKey.CurrentUser, RegPath & "\" & m_CurMateriel, "LastSelected", "", False)
                Dim CollProp As System.ComponentModel.PropertyDescriptorCollection = _
                     BdsType.CurrencyManager.GetItemProperties()
                Index = BdsType.Find(CollProp("Type"), LsValue)
                If Index = -1 Then
                    GetLastSelected = Index
                Else
                    ' Type and TypeSymbole map the list index to the grid row index with
                    ' GetRowWithListIndex, so callers receive a position in GridType.Rows or
                    ' GridTypeSymbole.Rows. Any other sSubKey leaves the Integer result at 0.
                    GetLastSelected = GridType.Rows.GetRowWithListIndex(Index).Index
                End If
            Case "TypeSymbole"
                LsValue = GetRegSZ(RegRootKey.CurrentUser, RegPath & "\" & m_CurMateriel & "\" & m_CurType, "LastSelected", "", False)
                Dim CollProp As System.ComponentModel.PropertyDescriptorCollection = _
                     BdsTypeSymbole.CurrencyManager.GetItemProperties()
                Index = BdsTypeSymbole.Find(CollProp("TypeSymbole"), LsValue)
                If Index = -1 Then
                    GetLastSelected = Index
                Else
                    GetLastSelected = GridTypeSymbole.Rows.GetRowWithListIndex(Index).Index
                End If
        End Select

    End Function 'GetLastSelected

    ''' <summary>
    ''' Return First Row Without RowFilter
    ''' </summary>
    Private Function GetFirstRow _
          (ByVal RowsColl As RowsCollection) As UltraGridRow

        ' Returns the first row that is not filtered out and Nothing for an empty collection. If
        ' every row is filtered out, it returns the last row enumerated.
        Dim CurRow As UltraGridRow = Nothing

        If RowsColl.Count > 0 Then
            Dim Ienum As RowEnumerator = RowsColl.GetEnumerator

            While Ienum.MoveNext()
                CurRow = Ienum.Current
                If Not CurRow.IsFilteredOut Then
                    Return CurRow ' <<<<<<<<<<<<<<<
                End If
            End While
        End If

        Return CurRow ' <<<<<<<<<<<<<<<

    End Function

    ''' <summary>
    ''' Writes to the same key layout that GetLastSelected reads. The Type and TypeSymbole cases
    ''' build the path from m_CurMateriel and m_CurType, so those must already hold the parent
    ''' selection.
    ''' </summary>
    Private Sub SetLastSelected(ByVal sSubKey As String, ByVal LsValue As String)

        Dim RegPath As String = "SSINSERT\" & m_CurCFC
        Select Case sSubKey
            Case "Materiel"
                SetRegSZ(RegRootKey.CurrentUser, RegPath, "LastSelected", LsValue, False)
            Case "Type"
                SetRegSZ(RegRootKey.CurrentUser, RegPath & "\" & m_CurMateriel, "LastSelected", LsValue, False)
            Case "TypeSymbole"
                SetRegSZ(RegRootKey.CurrentUser, RegPath & "\" & m_CurMateriel & "\" & m_CurType, "LastSelected", LsValue, False)
        End Select

    End Sub 'SetLastSelected

    ''' <summary>
    ''' The view is stored one level below the TypeSymbole key, and the DWORD (default 0) is
    ''' returned as a TypeView.
    ''' </summary>
    Private Function GetLastView() As TypeView
        Dim RegPath As String = "SSINSERT\" & m_CurCFC
        GetLastView = GetRegDWORD(RegRootKey.CurrentUser, _
           RegPath & "\" & m_CurMateriel & "\" & m_CurType & "\" & m_CurTypeSymbole, "LastView", 0, False)
    End Function

    ''' <summary>
    ''' Resize Grid : All band Column Width
    ''' </summary>
    Private Sub Grid_Resize(ByVal sender As Object, ByVal e As EventArgs) _
        Handles GridType.Resize, GridTypeSymbole.Resize
        ' Redim ColWidth when form Changed
        If m_FormLoaded Then
            ' Resizing is skipped until m_FormLoaded is set, so column widths are not recalculated
            ' while the form is still being built.
            Dim CurGrid As UltraGrid = DirectCast(sender, UltraGrid)
            GridResize(CurGrid)
        End If

    End Sub

#End Region 'Grid AfterActivaterow

End Class
