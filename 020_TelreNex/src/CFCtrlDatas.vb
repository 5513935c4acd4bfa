' Runs a dialog that checks the tables of a SELREVEL database group by group, can save the checked
' data, and can copy the database or export three data files into a Setup folder. Shown opens the
' source through CtrlSource. The Ctrl button calls Controle, which runs each flagged group's
' checks through ObjCtrlData or ObjCtrlReference, keeps each result in a field, then asks before
' running the matching Update methods. The status helpers edit m_Item, the newest row of
' LvwStatus. Work runs on the UI thread with Application.DoEvents, so Stop can set m_StopCtrl
' mid-run, and Option Compare Text makes string comparisons ignore case.
Option Compare Text

Imports Infragistics.Win.UltraWinListView
Imports MelviBex.CsFileFolder

''' <summary>
''' Form that steps the user through source check, data check, save and setup. Because every long
''' step pumps messages with Application.DoEvents, button clicks, including Stop, are handled while
''' a check is still running, and the Set…Flags methods decide which buttons can be clicked at each
''' stage.
''' </summary>
Public Class CFCtrlDatas

    'Vars
    Private m_DsSource As DataSet = New DataSet

    '--------------------------------------------------------------------------------------------------
    '   Dim DataSource
    Private m_DbSourceConnection As CsDatasOleDbConnection
    ''' <summary>
    ''' Path of the database file. Shown fills it with the default path when it is empty or missing,
    ''' and CtrlSource then overwrites it with the name the connection reports.
    ''' </summary>
    Private m_DbSourceName As String
    ''' <summary>
    ''' Filled by CtrlSource from the opened connection; it stays Nothing when the source is not
    ''' valid.
    ''' </summary>
    Private m_DbSourceVersion As String

    '--------------------------------------------------------------------------------------------------
    '   Controles Options
    Private m_ControleColl As ControleColl
    ''' <summary>
    ''' Only stored and returned by the ControleAlls property.
    ''' </summary>
    Private m_ControleAlls As Boolean

    ''' <summary>
    ''' Result of CtrlSource in Shown: Success lets the user start a check, while any other value
    ''' leaves only Annuler usable.
    ''' </summary>
    Private m_iResult As CtrlDataResult
    ''' <summary>
    ''' Set by the Stop button, possibly while Controle is still running, and tested before each
    ''' check and save step, so a stop skips every later step. It is only cleared when Ctrl is
    ''' pressed again.
    ''' </summary>
    Private m_StopCtrl As Boolean

    ''' <summary>
    ''' Passed to CtrlInsReferenceArticle and kept in step with the OptMajDésignation check box in
    ''' both directions.
    ''' </summary>
    Private m_UpdateArticleSymDésignation As Boolean
    ''' <summary>
    ''' Passed to the Cotes, CadNorm, layer-converter and layer-isolation checks. It is read at each
    ''' call, so a change before the next run takes effect.
    ''' </summary>
    Private m_SetCreateFromSELREVEL As Boolean
    ''' <summary>
    ''' When True, a successful check offers the SetupDatas buttons; otherwise the run goes straight
    ''' to SetEndCtrl.
    ''' </summary>
    Private m_ShowBtnDataSetup As Boolean

    '--------------------------------------------------------------------------------------------------
    '   Var Progress Bar
    Private m_Item As Infragistics.Win.UltraWinListView.UltraListViewItem
    ''' <summary>
    ''' Rebuilt by every AddItem call. Each status row gets its own array of sub-items, so earlier
    ''' rows keep their values.
    ''' </summary>
    Private m_SubItemArray As Infragistics.Win.UltraWinListView.UltraListViewSubItem()

    ''' <summary>
    ''' Created on the first Ctrl click and then reused by later runs. Its events drive the progress
    ''' bar and the row counts.
    ''' </summary>
    Private WithEvents ObjCtrlData As CsCtrlData
    ''' <summary>
    ''' Created together with ObjCtrlData. It receives m_DataSetup only once, at creation, so
    ''' changing DataSetup afterwards has no effect on it.
    ''' </summary>
    Private WithEvents ObjCtrlReference As CsCtrlReference

    ''' <summary>
    ''' Read only when ObjCtrlReference is created, which happens on the first Ctrl click.
    ''' </summary>
    Private m_DataSetup As Boolean

    ''' <summary>
    ''' For each group, the g flag allows that group's save block. The Ctrl results decide which
    ''' save steps run, and the Update results feed the group's return value. Controle clears the g
    ''' flags at the start of each run. The others are fields, so a step skipped after a stop keeps
    ''' its value from the previous run.
    ''' </summary>
    Private gResultUpdateClient As Boolean
    ''' <summary>
    ''' Client group results. The Ctrl fields gate each save step in UpdateClients, and only Success
    ''' lets that step run.
    ''' </summary>
    Private iResultCtrlComClient As CtrlDataResult
    Private iResultCtrlComContact As CtrlDataResult
    Private iResultCtrlComObjet As CtrlDataResult
    Private iResultUpdateComClient As Boolean
    Private iResultUpdateComContact As Boolean
    Private iResultUpdateComObjet As Boolean

    Private gResultUpdateMateriel As Boolean
    Private iResultCtrlMatEntete As CtrlDataResult
    Private iResultCtrlMatMateriel As CtrlDataResult
    Private iResultCtrlMatPrefabrication As CtrlDataResult
    Private iResultCtrlMatDebitage As CtrlDataResult
    Private iResultUpdateMatEntete As Boolean
    Private iResultUpdateMatMateriel As Boolean
    Private iResultUpdateMatPrefabrication As Boolean
    Private iResultUpdateMatDebitage As Boolean

    ''' <summary>
    ''' Set by CtrlInsert. It is True only when all six list checks succeed, because the two other
    ''' results it tests are forced to Success.
    ''' </summary>
    Private gResultUpdateInsert As Boolean
    Private iResultCtrlInsMateriel As CtrlDataResult
    Private iResultCtrlInsOptMateriel As CtrlDataResult
    Private iResultCtrlInsType As CtrlDataResult
    Private iResultCtrlInsOptType As CtrlDataResult
    Private iResultCtrlInsTypeSymbole As CtrlDataResult
    Private iResultCtrlInsOptTypeSymbole As CtrlDataResult
    ''' <summary>
    ''' Always set to Success by CtrlInsert, so it never blocks the Gestion Symbole group.
    ''' </summary>
    Private iResultCtrlInsOptListInsert As CtrlDataResult
    Private iResultUpdateInsMateriel As Boolean
    Private iResultUpdateInsType As Boolean
    Private iResultUpdateInsTypeSymbole As Boolean
    Private iResultUpdateInsOptMateriel As Boolean
    Private iResultUpdateInsOptType As Boolean
    Private iResultUpdateInsOptTypeSymbole As Boolean
    ''' <summary>
    ''' Always set to True by UpdateInsert, so the group's save result depends on the six real save
    ''' steps only.
    ''' </summary>
    Private iResultUpdateInsOptListInsert As Boolean

    Private gResultUpdateCotes As Boolean
    Private iResultCtrlmCsl_Cotes As CtrlDataResult
    Private iResultCtrlmRad_Cotes As CtrlDataResult
    Private iResultUpdatemCsl_Cotes As Boolean
    Private iResultUpdatemRad_Cotes As Boolean

    Private gResultUpdateCadNorm As Boolean
    Private iResultCtrlCadNorm_Alias As CtrlDataResult
    Private iResultCtrlCadNorm_Categorie As CtrlDataResult
    Private iResultCtrlCadNorm_Groupe As CtrlDataResult
    Private iResultCtrlCadNorm_Groupe_Alias As CtrlDataResult
    Private iResultUpdateCadNorm_Alias As Boolean
    Private iResultUpdateCadNorm_Categorie As Boolean
    Private iResultUpdateCadNorm_Groupe As Boolean
    Private iResultUpdateCadNorm_Groupe_Alias As Boolean

    Private gResultUpdateLayersConvert As Boolean
    Private iResultCtrlLyConvert_Model As CtrlDataResult
    Private iResultCtrlLyConvert_Layers As CtrlDataResult
    Private iResultUpdateLyConvert_Model As Boolean
    Private iResultUpdateLyConvert_Layers As Boolean

    Private gResultUpdateLayerIsol As Boolean
    Private iResultCtrlLayersGrpIsol As CtrlDataResult
    Private iResultCtrlLayersNameIsol As CtrlDataResult
    Private iResultUpdateLayersGrpIsol As Boolean
    Private iResultUpdateLayersNameIsol As Boolean

    Private gResultUpdatePrpObjets As Boolean
    Private iResultCtrlPrpObjetsTypes As CtrlDataResult
    Private iResultCtrlPrpObjetType As CtrlDataResult
    Private iResultCtrlPrpCalibrage As CtrlDataResult
    Private iResultUpdatePrpObjetsTypes As Boolean
    Private iResultUpdatePrpObjetType As Boolean
    Private iResultUpdatePrpCalibrage As Boolean

    Private gResultUpdateInsReference As Boolean
    ''' <summary>
    ''' Written by CtrlInsert, not CtrlInsReference, and only used in CtrlInsert's combined test.
    ''' </summary>
    Private iResultCtrlInsReference As CtrlDataResult
    Private iResultCtrlInsReferenceArticle As CtrlDataResult
    Private iResultCtrlInsOptInsert As CtrlDataResult
    Private iResultUpdateInsReference As Boolean
    Private iResultUpdateInsReferenceArticle As Boolean
    Private iResultUpdateInsOptInsert As Boolean

    ''' <summary>
    ''' Counts checks that ended Success or NotDataSource during one Controle run. It becomes the
    ''' progress bar maximum for the save phase.
    ''' </summary>
    Private NbToUpdate As Integer
    ''' <summary>
    ''' Counts each save step that ran, whether it succeeded or not. Controle copies it into the
    ''' progress bar after each group is saved.
    ''' </summary>
    Private NbUpdated As Integer

#Region " Constructors "

    ''' <summary>
    ''' Leaves every option at False and uses no connection until Shown opens one through
    ''' CtrlSource.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Stores the display and creation options. The connection field is replaced in any case when
    ''' Shown calls CtrlSource, which always opens a new connection from DbSourceName.
    ''' </summary>
    Public Sub New(ByVal m_DbSourceConnection As CsDatasOleDbConnection, ByVal ShowBtnDataSetup As Boolean, ByVal SetCreateFromSELREVEL As Boolean)
        InitializeComponent()
        m_DbSourceConnection = DbSourceConnection
        m_ShowBtnDataSetup = ShowBtnDataSetup
        m_SetCreateFromSELREVEL = SetCreateFromSELREVEL
    End Sub

#End Region

#Region " Properies.... "

    ''' <summary>
    ''' Must be set, for example after InitNewControleColl, before the form is shown: InitOptions
    ''' builds the option list from it and Controle skips both checking and saving when it is
    ''' Nothing.
    ''' </summary>
    Public Property ControleColl() As ControleColl
        Get
            Return m_ControleColl
        End Get
        Set(ByVal Value As ControleColl)
            m_ControleColl = Value
        End Set
    End Property
    Public Property ControleAlls() As Boolean
        Get
            Return m_ControleAlls
        End Get
        Set(ByVal Value As Boolean)
            m_ControleAlls = Value
        End Set
    End Property
    ''' <summary>
    ''' If empty or naming a missing file, Shown uses SELREVEL.accdb in the data folder. After a valid
    ''' open it holds the name reported by the connection, and after SetupDatas it holds the path of
    ''' the copy.
    ''' </summary>
    Public Property DbSourceName() As String
        Get
            Return m_DbSourceName
        End Get
        Set(ByVal Value As String)
            m_DbSourceName = Value
        End Set
    End Property
    Public Property DbSourceConnection() As CsDatasOleDbConnection
        Get
            Return m_DbSourceConnection
        End Get
        Set(ByVal Value As CsDatasOleDbConnection)
            m_DbSourceConnection = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only, because it only reports what CtrlSource read from the opened database.
    ''' </summary>
    Public ReadOnly Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
    End Property
    Public Property UpdateArticleSymDésignation() As Boolean
        Get
            Return m_UpdateArticleSymDésignation
        End Get
        Set(ByVal Value As Boolean)
            m_UpdateArticleSymDésignation = Value
            ' Setting the check box also fires OptMajDésignation_AfterCheckStateChanged, which
            ' writes the same value back into the field, so code and user changes stay in step.
            Me.OptMajDésignation.Checked = Value
        End Set
    End Property
    Public Property SetCreateFromSELREVEL() As Boolean
        Get
            Return m_SetCreateFromSELREVEL
        End Get
        Set(ByVal Value As Boolean)
            m_SetCreateFromSELREVEL = Value
        End Set
    End Property
    Public Property ShowBtnDataSetup() As Boolean
        Get
            Return m_ShowBtnDataSetup
        End Get
        Set(ByVal Value As Boolean)
            m_ShowBtnDataSetup = Value
        End Set
    End Property
    Public Property DataSetup() As Boolean
        Get
            Return m_DataSetup
        End Get
        Set(ByVal Value As Boolean)
            m_DataSetup = Value
        End Set
    End Property
    ''' <summary>
    ''' The status row that SetItem and SetSubItem edit. Assigning a different row sends later
    ''' status updates and event counts to that row instead of the newest one.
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
        Set(ByVal Value As DataSet)
            m_DsSource = Value
        End Set
    End Property

#End Region

#Region " Region Load/Save RegValues "

    ''' <summary>
    ''' Called only from BtnOk, so a size change is kept only when the dialog closes with Ok, not
    ''' with Annuler.
    ''' </summary>
    Private Sub SetRegValues()
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCTRLDATAS", "Height", Me.Height, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCTRLDATAS", "Width", Me.Width, False)
    End Sub
    Private Sub GetRegValues()
        ' A missing value falls back to 300, so a first run opens at 300 by 300.
        Me.Height = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCTRLDATAS", "Height", 300, False)
        Me.Width = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCTRLDATAS", "Width", 300, False)
    End Sub

#End Region

#Region " Form... "

    ''' <summary>
    ''' The buttons are stacked at Stop's position before the form is shown, and the Set…Flags
    ''' methods then choose which ones are visible.
    ''' </summary>
    Private Sub CFCtrlDatas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetBtnLocation()
    End Sub
    ''' <summary>
    ''' Runs the source check once the window is visible, so its status rows and progress are shown
    ''' to the user while the database opens.
    ''' </summary>
    Private Sub CFdlgCtrl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The size is restored before the column widths below are worked out, because they depend
        ' on Me.Width.
        GetRegValues()

        ' InitOptions also calls SetFlagsStartCtrl; the result branch further down then sets the
        ' final button state.
        InitOptions()
        ItemsClear()

        LvwStatus.Enabled = True
        Tab.Tabs(0).Selected = True

        LblStatus.Text = ""
        ' The main column takes the space the other three columns leave, less a 35 pixel margin.
        ' For example, a width of 600 with NbItems and NbDelete at 60 gives 600 − 75 − 60 − 60 −
        ' 35 = 370.
        LvwStatus.SubItemColumns("Status").Width = 75
        LvwStatus.MainColumn.Width = Me.Width - _
                                    LvwStatus.SubItemColumns("Status").Width - _
                                    LvwStatus.SubItemColumns("NbItems").Width - _
                                    LvwStatus.SubItemColumns("NbDelete").Width - 35

        ProgressBar.Value = 0
        ProgressBar.Refresh()

        'Init DbSource
        If m_DbSourceName = String.Empty Or Not System.IO.File.Exists(m_DbSourceName) Then

            ' A Nothing name also takes this branch, since VB string comparison treats Nothing as
            ' equal to String.Empty.
            m_DbSourceName = AddDirSep(GetDataPath) + "SELREVEL.accdb"
            ChpDatasource.Text = m_DbSourceName
        Else
            ChpDatasource.Text = m_DbSourceName
        End If
        ' Opens a new connection on this path and adds the source status rows. On success it may
        ' rewrite m_DbSourceName with the name the connection reports.
        m_iResult = CtrlSource(m_DbSourceName)

        ProgressBar.Value = 50
        ProgressBar.Refresh()

        ' NotDataSource is the only failure CtrlSource returns. The error icon goes on the
        ' "Contrôle la Base Source..." row, which is still m_Item because no other row was added
        ' on that path.
        If m_iResult <> CtrlDataResult.Success Then
            ' With True, Ctrl is shown but disabled and Ok is disabled, so only Annuler can close
            ' the dialog.
            SetFlagsGetDbSource(True)
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), Bitmap))
        Else
            ChpDatasource.Text = m_DbSourceName
            'Init Flags
            SetFlagsCtrl(True)
            ' The prompt row becomes m_Item, so the Ctrl click's first SetSubItem marks this row
            ' as finished.
            AddItem("Pressez Contrôle ou Annuler", "En Cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
        End If

        ProgressBar.Value = 100
        ProgressBar.Refresh()

    End Sub

#End Region

#Region " Binding BtnControle "

    ''' <summary>
    ''' All dialog buttons share this handler and are told apart by the button's Name. Because
    ''' Option Compare Text is in effect, the case of the names in the Select Case does not have to
    ''' match exactly.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles BtnCtrl.Click, _
            BtnOk.Click, _
            BtnStop.Click, _
            BtnSetupDatas.Click, _
            BtnAnnuler.Click, _
            BtnSetupDatas_xml.Click

        ' Only the UltraButton controls listed in Handles reach this line, so the cast holds.
        Dim iButton As Infragistics.Win.Misc.UltraButton = _
            CType(sender, Infragistics.Win.Misc.UltraButton)

        ' Resets the bar to a 0–100 dark grey bar before each action; the same reset at the end
        ' undoes the orange save-phase look that Controle sets.
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()

        ' Case-insensitive under Option Compare Text, which is why "BtnSetupDatas_Xml" also
        ' matches a button named BtnSetupDatas_xml.
        Select Case iButton.Name

            Case "BtnOk"
                ' Only Ok saves the window size, so sizing the dialog and then pressing Annuler is
                ' not remembered.
                SetRegValues()
                Me.Close()

            Case "BtnAnnuler"
                Me.Close()

            Case "BtnStop"
                ' Stop is usually clicked during one of the DoEvents calls inside Controle. The
                ' stop flags are set here, and the running steps test them before their next call
                ' and then skip the rest.
                m_StopCtrl = True
                If ObjCtrlData IsNot Nothing Then
                    ObjCtrlData.StopCtrl = True
                End If
                If ObjCtrlReference IsNot Nothing Then
                    ObjCtrlReference.StopCtrl = True
                End If

                ' This runs while Controle may still be on the stack. The Ctrl branch then applies
                ' its own stopped state, SetFlagsGetDbSource plus Ctrl enabled, after Controle
                ' returns.
                SetEndCtrl()

            Case "BtnCtrl" 'Controle....

                Tab.Tabs(0).Selected = True

                ' Closes the current row, the prompt or the final row of the last run, before new
                ' rows are added.
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))

                ' After a stop, the next run clears both stop flags and empties the status list. A
                ' run that finished normally keeps its rows and appends new ones.
                If m_StopCtrl Then
                    m_StopCtrl = False

                    If ObjCtrlData IsNot Nothing Then ObjCtrlData.StopCtrl = False
                    If ObjCtrlReference IsNot Nothing Then ObjCtrlReference.StopCtrl = False
                    ItemsClear()
                End If
                ' Lets the list and status changes paint before the long check starts.
                Application.DoEvents()

                'OpenDb
                If ObjCtrlData Is Nothing Then
                    ' Shown only on the first click. Later runs reuse the same ObjCtrlData and
                    ' ObjCtrlReference, so they work on the connection chosen at that first click.
                    AddItem("Chargement les Datas...", "En cours", CType(ImageList.Images(0), Bitmap))

                    ' Uses the connection opened by CtrlSource in Shown, which is why the source
                    ' check has to succeed before Ctrl is usable.
                    ObjCtrlData = New CsCtrlData(m_DbSourceConnection)
                    ObjCtrlReference = New CsCtrlReference(m_DbSourceConnection, m_DataSetup)
                End If

                'Contrôle...
                If ObjCtrlData.DataBaseIsValid Then

                    ' Marks the loading row or the previous row as done before the "Contrôle"
                    ' heading row is added.
                    SetSubItem("Status", "Terminé", CType(ImageList.Images(1), Bitmap))

                    AddItem("Contrôle", "", CType(ImageList.Images("Ctrl_Controle"), Bitmap))

                    ' ShowMessage is True here, so the check and save methods receive permission
                    ' to show their own messages.
                    Dim iResultCtrl As CtrlDataResult = Controle(True)

                    ' m_StopCtrl can only be True here if Stop was pressed during Controle, since
                    ' it was cleared before the run started.
                    If m_StopCtrl Then

                        SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))
                        AddItem("Contrôle Stoppé", "", CType(ImageList.Images("Ctrl_Stop"), Bitmap))

                        ' Same button state as a failed source, except that Ctrl is enabled again
                        ' right after, so the user can restart the check.
                        SetFlagsGetDbSource(True)
                        BtnCtrl.Enabled = True

                    Else
                        AddItem("Contrôle Terminé", "", CType(ImageList.Images("Ctrl_Info"), Bitmap))

                        ' ErrorControle needs nothing more here, because Controle's Catch already
                        ' showed the error and called SetFlagsCtrl(True).
                        If iResultCtrl = CtrlDataResult.Success Then
                            'Init Flags
                            If m_ShowBtnDataSetup Then
                                ' The SetupDatas buttons are offered only after a finished,
                                ' successful check, which ensures ObjCtrlData exists when
                                ' SetDbDataSetup_xml runs.
                                SetFlagsStartSetupDatas(True)
                                AddItem("Pressez SetupDatas ou Annuler", "En Cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                            Else
                                ' Without the setup option the dialog ends here: only Ok stays
                                ' enabled.
                                SetEndCtrl()
                            End If
                        End If
                    End If

                Else
                    ' Shown when the connection given to CsCtrlData is not a valid database. No
                    ' flags change, so Ctrl stays hidden from the earlier SetFlagsStartCtrl state.
                    AddItem("Erreur Datas...", "Erreur", CType(ImageList.Images(7), Bitmap))
                End If

            ' Copies the database file; see SetDbDataSetup.
            Case "BtnSetupDatas"
                Tab.Tabs(0).Selected = True
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))
                Application.DoEvents()

                '---------------------------------------------------------------------------------------------------------
                'Actives last ctrl datas
                SetDbDataSetup()

            ' Writes the three data files from ObjCtrlData into the data folder's Setup directory.
            Case "BtnSetupDatas_Xml"
                Tab.Tabs(0).Selected = True
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))
                Application.DoEvents()

                '---------------------------------------------------------------------------------------------------------
                'Actives last ctrl datas
                SetDbDataSetup_xml()


        End Select

        ' Resets the bar after every button so no progress or orange fill from a finished run
        ' stays visible.
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()

    End Sub

    ''' <summary>
    ''' Ctrl takes Stop's position because only one of them is visible at a time. The two setup
    ''' buttons split Stop's width side by side. For example, a width of 121 gives CInt(60.5) = 60,
    ''' since CInt rounds halves to even, and the xml button starts 60 pixels to the right.
    ''' </summary>
    Private Sub SetBtnLocation()
        BtnCtrl.Location = BtnStop.Location

        BtnSetupDatas.Width = CInt(BtnStop.Width / 2)
        BtnSetupDatas_xml.Width = CInt(BtnStop.Width / 2)

        BtnSetupDatas.Location = BtnStop.Location
        BtnSetupDatas_xml.Location = New Point(BtnStop.Location.X + BtnSetupDatas.Width, BtnStop.Location.Y)

    End Sub

#End Region

#Region " Sub Ctrl Data Event .... "

    ''' <summary>
    ''' Shared by both check objects. It reports progress for each row and, when a row was deleted,
    ''' the reference that was removed.
    ''' </summary>
    Private Sub ObjCtrlData_DataRowCtrl(ByVal RowsCount As Integer, ByVal RowsDeleted As Integer, ByVal RefDeleted As String) _
    Handles ObjCtrlData.DataRowCtrl, ObjCtrlReference.DataRowCtrl

        ' Pumps messages on every row report, which is where a Stop click during a long table
        ' check gets handled.
        Application.DoEvents()
        ' Once stopped, the bar is held at zero while the current check winds down.
        If m_StopCtrl Then
            ProgressBar.Value = 0
        Else
            ' The value is only updated while it stays below the Maximum set by StartCtrl. For
            ' example, with Maximum 200 a count of 150 moves the bar, but 200 or more leaves it
            ' where it was, so the value never goes past the range.
            If RowsCount < ProgressBar.Maximum Then
                ProgressBar.Value = RowsCount
            End If
        End If

        ' Deleted references are added to LblDeleted one per line, and the counts are shown on the
        ' current row only when something was deleted.
        If Not RefDeleted = String.Empty Then
            LblDeleted.Text &= RefDeleted & vbCrLf

            SetSubItem("NbItems", RowsCount.ToString)
            SetSubItem("NbDelete", RowsDeleted.ToString)
            LvwStatus.Refresh()
        End If

        ProgressBar.Refresh()

    End Sub

    ''' <summary>
    ''' Puts the final row and delete counts on m_Item, which is the row AddItem made for the check
    ''' that just ended.
    ''' </summary>
    Private Sub ObjCtrlData_EndCtrl1(ByVal Sender As Object, ByVal e As CtrlDataEndEventArgs) _
    Handles ObjCtrlData.EndCtrl, ObjCtrlReference.EndCtrl
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        ' Overwrites any counts left by DataRowCtrl with the totals from the end event.
        SetSubItem("NbItems", e.RowsCount.ToString)
        SetSubItem("NbDelete", e.RowsDeleted.ToString)

        LvwStatus.Update()
        LvwStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Fits the bar to the row count of the coming table check. For example, 200 rows give a 0–200
    ''' range, and a table with 0 rows gives a maximum of 0.
    ''' </summary>
    Private Sub ObjCtrlData_StartCtrl(ByVal RowsCount As Integer) _
    Handles ObjCtrlData.StartCtrl, ObjCtrlReference.StartCtrl
        ProgressBar.Minimum = 0
        ' DataRowCtrl only moves the bar while its count is below this maximum.
        ProgressBar.Maximum = RowsCount
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        SetSubItem("NbItems", "0")
        SetSubItem("NbDelete", "0")

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the item the check object is working on and repaints immediately.
    ''' </summary>
    Private Sub ObjCtrlData_Status(ByVal CurrentSymbole As String) _
    Handles ObjCtrlData.Status, ObjCtrlReference.Status
        Me.LblStatus.Text = CurrentSymbole
        Application.DoEvents()
    End Sub

#End Region

#Region " CtrlDatas... "

    ''' <summary>
    ''' Keeps the field in step with the check box, so the value passed to CtrlInsReferenceArticle
    ''' matches what the user sees.
    ''' </summary>
    Private Sub OptMajDésignation_AfterCheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptMajDésignation.AfterCheckStateChanged
        m_UpdateArticleSymDésignation = OptMajDésignation.Checked
    End Sub

    ''' <summary>
    ''' Runs each flagged group in collection order, then, after a Yes/No prompt, saves the groups
    ''' whose checks all succeeded, in a fixed order that does not depend on the collection. It
    ''' returns Success unless an exception occurs, so answering No or stopping still returns
    ''' Success.
    ''' </summary>
    Private Function Controle(ByVal ShowMessage As Boolean) As CtrlDataResult
        ' The return value is only changed to ErrorControle in the Catch block.
        Controle = CtrlDataResult.Success
        ' The progress counters start at zero on each run, because the save phase uses them for
        ' its bar.
        NbToUpdate = 0
        NbUpdated = 0
        ' Each group's save flag is cleared so a group that is unchecked or skipped this run
        ' cannot save again with results from an earlier run.
        gResultUpdateClient = False
        gResultUpdateMateriel = False
        gResultUpdateInsert = False
        gResultUpdateCotes = False
        gResultUpdateCadNorm = False
        gResultUpdateLayersConvert = False
        gResultUpdateLayerIsol = False
        gResultUpdatePrpObjets = False
        gResultUpdateInsReference = False
        LblStatus.Text = String.Empty
        Me.StatusBar.Text = String.Empty

        Dim ControleItem As ControleItem

        'InitControleColl
        m_ControleColl = Me.ControleColl

        ' Copies the option list check states into the collection before the loop reads
        ' ControleFlag.
        SetOptionsControle()

        Try
            '-----------------------------------------------------------------
            'Ctrl des données
            '-----------------------------------------------------------------
            If ObjCtrlData Is Nothing Then

            End If

            ' From here on only Stop is clickable, until the run ends and the caller changes the
            ' buttons again.
            SetFlagsStartCtrl(True)
            ' With no collection the checks, the save prompt and the save steps are all skipped,
            ' and the method returns Success.
            If m_ControleColl IsNot Nothing Then
                If m_ControleColl.Count > 0 Then
                    For Each ControleItem In m_ControleColl
                        ' Unchecked options are skipped, and m_StopCtrl skips every group after a
                        ' stop.
                        If ControleItem.ControleFlag = True And Controle = CtrlDataResult.Success Then
                            If Not m_StopCtrl Then
                                ' The names must match the Key and ControleName values built in
                                ' InitNewControleColl; a name not listed here is ignored. The
                                ' comparison ignores case under Option Compare Text.
                                Select Case ControleItem.ControleName
                                    Case "Client"
                                        gResultUpdateClient = CtrlClients(ObjCtrlData, ShowMessage)

                                    Case "Materiel"
                                        gResultUpdateMateriel = CtrlMateriel(ObjCtrlData, ShowMessage)

                                    Case "Gestion Symbole"
                                        gResultUpdateInsert = CtrlInsert(ObjCtrlData, ShowMessage)

                                    Case "Cotes"
                                        gResultUpdateCotes = CtrlCotes(ObjCtrlData, ShowMessage)

                                    Case "CadNorm"
                                        gResultUpdateCadNorm = CtrlCadNorm(ObjCtrlData, ShowMessage)

                                    Case "CadNorm_LyConvert"
                                        gResultUpdateLayersConvert = CtrlLayersConverter(ObjCtrlData, ShowMessage)

                                    Case "LayersIsol"
                                        gResultUpdateLayerIsol = CtrlLayersIsol(ObjCtrlData, ShowMessage)

                                    Case "PrpObjets"
                                        gResultUpdatePrpObjets = CtrlPrpObjets(ObjCtrlData, ShowMessage)

                                    Case "InsReference"
                                        gResultUpdateInsReference = CtrlInsReference(ObjCtrlReference, ShowMessage)

                                End Select
                            End If
                        End If
                    Next
                End If

                ' Switches the bar to the save phase. For example, if the Client and Cotes groups
                ' ran five checks that ended Success or NotDataSource, the maximum becomes 5.
                With ProgressBar
                    .Value = 0
                    .Maximum = NbToUpdate
                    .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)
                End With

                ' This row is m_Item when the prompt appears. Each save step then adds its own
                ' row.
                AddItem("Sauvegarde les données", "", CType(ImageList.Images("Ctrl_db"), Bitmap))

                '-----------------------------------------------------------------------------------
                'Update Results....
                If MessageBox.Show("Voulez-vous sauvegarder les Data ?.", "Update Data", _
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Each Update method runs only its steps whose check ended Success, and
                    ' SetUpdateItem adds one to NbUpdated for each step, so the bar moves by the
                    ' number of steps saved.
                    If gResultUpdateClient Then UpdateClients(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateMateriel Then UpdateMateriel(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateInsert Then UpdateInsert(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateCotes Then UpdateCotes(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateCadNorm Then UpdateCadNorm(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateLayersConvert Then UpdateLayersConverter(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateLayerIsol Then UpdateLayersIsol(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdatePrpObjets Then UpdatePrpObjets(ObjCtrlData, ShowMessage)
                    ProgressBar.Value = NbUpdated

                    If gResultUpdateInsReference Then UpdateInsReferenceArticle(ObjCtrlReference, ShowMessage)
                    ProgressBar.Value = NbUpdated

                End If
            End If

        Catch ex As Exception
            ' Any exception from a check, a save or the prompt ends the whole run. Steps after the
            ' one that failed are not checked or saved.
            Controle = CtrlDataResult.ErrorControle
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), Bitmap))
            MessageBox.Show("Une Erreur c'est produite lors du contrôle des Datas !." + vbCrLf + _
                             ex.Message, "Controle Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Puts the dialog back to its ready state, so the user can run the check again.
            SetFlagsCtrl(True)
        End Try

        ' The status text is cleared whatever the outcome, so only the list rows describe what
        ' happened.
        LblStatus.Text = String.Empty
        Me.StatusBar.Text = String.Empty

    End Function

#Region " CtrlType... "

    ''' <summary>
    ''' Runs the client, contact and object checks in turn. Each step adds its row, then SetCtrlItem
    ''' marks that row and counts it.
    ''' </summary>
    Private Function CtrlClients(ByVal ObjCtrlData As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With ObjCtrlData

            If Not m_StopCtrl Then
                AddItem("Contrôle les Clients", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Clients"
                ' Kept in a field so UpdateClients can decide later, per table, whether to save.
                iResultCtrlComClient = .CtrlComClient
                Call SetCtrlItem(iResultCtrlComClient)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les Contacts", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Contacts"
                iResultCtrlComContact = .CtrlComContact
                Call SetCtrlItem(iResultCtrlComContact)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les Objets", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Objets"
                iResultCtrlComObjet = .CtrlComObjet
                Call SetCtrlItem(iResultCtrlComObjet)
            End If

        End With

        ' True only when all three results are Success. A NotDataSource result or a step skipped
        ' after a stop, whose field still holds its earlier value, can keep the group from saving.
        If iResultCtrlComClient = CtrlDataResult.Success And _
           iResultCtrlComContact = CtrlDataResult.Success And _
           iResultCtrlComObjet = CtrlDataResult.Success Then
            CtrlClients = True
        End If

    End Function
    ''' <summary>
    ''' Runs four material checks: header, material list, prefabrication list and cutting list.
    ''' </summary>
    Private Function CtrlMateriel(ByVal ObjCtrlData As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With ObjCtrlData

            If Not m_StopCtrl Then
                AddItem("Contrôle les Entêtes Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Entêtes Materiel"
                iResultCtrlMatEntete = .CtrlMatEntete
                Call SetCtrlItem(iResultCtrlMatEntete)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les listes de Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les listes de Materiel"
                iResultCtrlMatMateriel = .CtrlMatMateriel
                Call SetCtrlItem(iResultCtrlMatMateriel)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les listes de Préfabrication", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les listes de Préfabrication"
                iResultCtrlMatPrefabrication = .CtrlMatPrefabrication
                Call SetCtrlItem(iResultCtrlMatPrefabrication)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les listes de Débitage", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les listes de Débitage"
                iResultCtrlMatDebitage = .CtrlMatDebitage
                Call SetCtrlItem(iResultCtrlMatDebitage)
            End If

        End With

        ' Only the first three results decide the return value. A failed Débitage check shows an
        ' error row but does not stop the group's save, although UpdateMateriel still skips that
        ' one table.
        If iResultCtrlMatEntete = CtrlDataResult.Success _
            And iResultCtrlMatMateriel = CtrlDataResult.Success _
            And iResultCtrlMatPrefabrication = CtrlDataResult.Success Then
            CtrlMateriel = True
        End If

    End Function
    ''' <summary>
    ''' Runs six symbol-management checks in pairs: each list is followed by its options list.
    ''' </summary>
    Private Function CtrlInsert(ByVal ObjCtrlData As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With ObjCtrlData

            '-----------------------------------------------------------------
            'Controle Gestion de Symbole....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste Materiel"
                iResultCtrlInsMateriel = .CtrlInsMateriel
                Call SetCtrlItem(iResultCtrlInsMateriel)
            End If
            '----------------------------------------------------------------
            'Controle liste gestion des Options....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste des options Materiel", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste des options Materiel"
                iResultCtrlInsOptMateriel = .CtrlInsOptMateriel
                Call SetCtrlItem(iResultCtrlInsOptMateriel)
            End If
            '-----------------------------------------------------------------
            'Controle Gestion de Symbole....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste de Type", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste de Type"
                iResultCtrlInsType = .CtrlInsType
                Call SetCtrlItem(iResultCtrlInsType)
            End If
            '----------------------------------------------------------------
            'Controle liste gestion des Options....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste des options de Type", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste des options de Type"
                iResultCtrlInsOptType = .CtrlInsOptType
                Call SetCtrlItem(iResultCtrlInsOptType)
            End If

            '-----------------------------------------------------------------
            'Controle Gestion de Symbole....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste de Type Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste de Type Symbole"
                iResultCtrlInsTypeSymbole = .CtrlInsTypeSymbole
                Call SetCtrlItem(iResultCtrlInsTypeSymbole)
            End If
            '----------------------------------------------------------------
            'Controle liste gestion des Options....
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste des options de Type Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste des options de Type Symbole"
                iResultCtrlInsOptTypeSymbole = .CtrlInsOptTypeSymbole
                Call SetCtrlItem(iResultCtrlInsOptTypeSymbole)
            End If

            ' These two are set to Success without running any check, so they never block the
            ' combined test below.
            iResultCtrlInsOptListInsert = CtrlDataResult.Success

            iResultCtrlInsReference = CtrlDataResult.Success

        End With

        ' Besides the two forced values, all six checked lists must be Success for the group to be
        ' saved.
        If iResultCtrlInsMateriel = CtrlDataResult.Success _
            And iResultCtrlInsOptMateriel = CtrlDataResult.Success _
            And iResultCtrlInsType = CtrlDataResult.Success _
            And iResultCtrlInsOptType = CtrlDataResult.Success _
            And iResultCtrlInsTypeSymbole = CtrlDataResult.Success _
            And iResultCtrlInsOptTypeSymbole = CtrlDataResult.Success _
            And iResultCtrlInsReference = CtrlDataResult.Success _
            And iResultCtrlInsOptListInsert = CtrlDataResult.Success Then
            CtrlInsert = True
        End If

    End Function

    ''' <summary>
    ''' m_SetCreateFromSELREVEL is passed to both checks.
    ''' </summary>
    Private Function CtrlCotes(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj
            If Not m_StopCtrl Then
                AddItem("Contrôle les Cotes Eléments", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Cotes Eléments"
                iResultCtrlmCsl_Cotes = .CtrlmCsl_Cotes(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlmCsl_Cotes)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle les Cotes Radiateurs", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Cotes Radiateurs"
                iResultCtrlmRad_Cotes = .CtrlmRad_Cotes(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlmRad_Cotes)
            End If
        End With
        If iResultCtrlmCsl_Cotes = CtrlDataResult.Success And iResultCtrlmRad_Cotes = CtrlDataResult.Success Then
            CtrlCotes = True
        End If

    End Function

    ''' <summary>
    ''' Runs the four CadNorm checks. Each of them receives m_SetCreateFromSELREVEL.
    ''' </summary>
    Private Function CtrlCadNorm(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                AddItem("Contrôle les Alias de CAdNorm", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Alias de CAdNorm"
                iResultCtrlCadNorm_Alias = .CtrlCadNorm_Alias(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlCadNorm_Alias)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle les Catégories de CAdNorm", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Catégories de CAdNorm"
                iResultCtrlCadNorm_Categorie = .CtrlCadNorm_Categorie(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlCadNorm_Categorie)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle les groupes CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les groupes CadNorm"
                iResultCtrlCadNorm_Groupe = .CtrlCadNorm_Groupe(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlCadNorm_Groupe)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle les groupes d'Alias de CadNorm", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les groupes d'Alias de CadNorm"
                iResultCtrlCadNorm_Groupe_Alias = .CtrlCadNorm_Groupe_Alias(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlCadNorm_Groupe_Alias)
            End If
        End With

        ' All four results must be Success, otherwise no CadNorm table is saved in this run.
        If iResultCtrlCadNorm_Alias = CtrlDataResult.Success And iResultCtrlCadNorm_Categorie = CtrlDataResult.Success _
        And iResultCtrlCadNorm_Groupe = CtrlDataResult.Success And iResultCtrlCadNorm_Groupe_Alias = CtrlDataResult.Success Then
            CtrlCadNorm = True
        End If

    End Function
    ''' <summary>
    ''' Checks the converter models first and then their layer lists. Both must succeed for the
    ''' group to save.
    ''' </summary>
    Private Function CtrlLayersConverter(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                AddItem("Contrôle les Modèles du Convertisseur de Calques", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Modèles du Convertisseur de Calques"
                iResultCtrlLyConvert_Model = .CtrlLyConvert_Model(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlLyConvert_Model)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle les listes de Calques du Convertisseur de Calques", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les listes de Calques du Convertisseur de Calques"
                iResultCtrlLyConvert_Layers = .CtrlLyConvert_Layers(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlLyConvert_Layers)
            End If
        End With

        If iResultCtrlLyConvert_Model = CtrlDataResult.Success And iResultCtrlLyConvert_Layers = CtrlDataResult.Success Then
            CtrlLayersConverter = True
        End If

    End Function
    ''' <summary>
    ''' Checks the isolation groups and then their detail lists; both results must be Success.
    ''' </summary>
    Private Function CtrlLayersIsol(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj
            If Not m_StopCtrl Then
                AddItem("Contrôle les groupes d'isolements des Calques", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les groupes d'isolements des Calques"
                iResultCtrlLayersGrpIsol = .CtrlLayersGrpIsol(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlLayersGrpIsol)
            End If
            If Not m_StopCtrl Then
                AddItem("Contrôle du détail des groupes d'isolements des Calques", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle du détail des groupes d'isolements des Calques"
                iResultCtrlLayersNameIsol = .CtrlLayersNameIsol(m_SetCreateFromSELREVEL)
                Call SetCtrlItem(iResultCtrlLayersNameIsol)
            End If
        End With

        If iResultCtrlLayersGrpIsol = CtrlDataResult.Success And iResultCtrlLayersNameIsol = CtrlDataResult.Success Then
            CtrlLayersIsol = True
        End If

    End Function
    ''' <summary>
    ''' Runs the three object-property checks. Unlike the CadNorm group, none of them receives
    ''' m_SetCreateFromSELREVEL.
    ''' </summary>
    Private Function CtrlPrpObjets(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            '------------------------------------------------------------------------------------------------
            'PrpObjectsTypes
            If Not m_StopCtrl Then
                AddItem("Contrôle les Types d'Objets", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Types d'Objets"
                iResultCtrlPrpObjetsTypes = .CtrlPrpObjectsTypes()
                Call SetCtrlItem(iResultCtrlPrpObjetsTypes)
            End If

            '-----------------------------------------------------------------
            'PrpObjectType
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste de Types d'Objets", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste de Types d'Objets"
                iResultCtrlPrpObjetType = .CtrlPrpObjectType()
                Call SetCtrlItem(iResultCtrlPrpObjetType)
            End If

            '-----------------------------------------------------------------
            'PrpCalibrage
            If Not m_StopCtrl Then
                AddItem("Contrôle de la liste de Calibrage", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle de la liste de Calibrage"
                iResultCtrlPrpCalibrage = .CtrlPrpCalibrage()
                Call SetCtrlItem(iResultCtrlPrpCalibrage)
            End If

        End With

        If iResultCtrlPrpObjetsTypes = CtrlDataResult.Success And iResultCtrlPrpObjetType = CtrlDataResult.Success And iResultCtrlPrpCalibrage = CtrlDataResult.Success Then
            CtrlPrpObjets = True
        End If

    End Function

    ''' <summary>
    ''' Uses ObjCtrlReference rather than ObjCtrlData. The article check receives the current value
    ''' of the OptMajDésignation option.
    ''' </summary>
    Private Function CtrlInsReference(ByVal CtrlObj As CsCtrlReference, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                AddItem("Contrôle les Références d'articles de Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Articles de Symbole"
                ' The check box state is read at the moment the check runs, so it must be set
                ' before pressing Ctrl.
                iResultCtrlInsReferenceArticle = .CtrlInsReferenceArticle(m_UpdateArticleSymDésignation)
                Call SetCtrlItem(iResultCtrlInsReferenceArticle)
            End If

            If Not m_StopCtrl Then
                AddItem("Contrôle les Options d'insertion de Symbole", "en cours", CType(ImageList.Images("Ctrl_0"), Bitmap))
                Me.StatusBar.Text = "Contrôle les Options d'insertion de Symbole"
                iResultCtrlInsOptInsert = .CtrlInsOptInsert()
                Call SetCtrlItem(iResultCtrlInsOptInsert)
            End If

        End With

        If iResultCtrlInsReferenceArticle = CtrlDataResult.Success _
            And iResultCtrlInsOptInsert = CtrlDataResult.Success Then

            CtrlInsReference = True
        End If

    End Function
    ''' <summary>
    ''' Marks the current row and decides whether the step counts toward the save-phase progress
    ''' maximum.
    ''' </summary>
    Private Sub SetCtrlItem(ByVal iResultCtrl As CtrlDataResult)
        Select Case iResultCtrl
            ' NotDataSource is shown as finished and counted, but no save step runs for it because
            ' the Update methods require Success. For example, Success, NotDataSource, Success in
            ' the Client group gives 3 counted steps and no client save.
            Case CtrlDataResult.Success, CtrlDataResult.NotDataSource
                SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))
                NbToUpdate += 1
            Case Else
                ' Any other result shows an error on the row and is not counted.
                SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), Bitmap))
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Copies the source file into a Setup folder beside it, overwriting any earlier copy, for
    ''' example Data\SELREVEL.accdb to Data\Setup\SELREVEL.accdb. m_DbSourceName then points at the copy,
    ''' while the open connection is left as it was.
    ''' </summary>
    Private Sub SetDbDataSetup()

        ' Keeps both setup buttons, Ok and Annuler usable, so the copy can be repeated or the
        ' dialog closed.
        SetFlagsSetupDatas(True)

        Application.DoEvents()

        '----------------------------------------------------------------------------
        'Set DbDataSetup
        Try

            ' The Setup folder sits beside the source file, not in the data folder used by
            ' SetDbDataSetup_xml.
            Dim strSetupDir As String = AddDirSep(System.IO.Path.GetDirectoryName(m_DbSourceName)) & "Setup"
            If Not System.IO.Directory.Exists(strSetupDir) Then
                System.IO.Directory.CreateDirectory(strSetupDir)
            End If

            ' When the source file is missing, nothing is copied and m_DbSourceName keeps its
            ' value.
            If System.IO.File.Exists(m_DbSourceName) Then
                Dim strDbName As String = AddDirSep(strSetupDir) & System.IO.Path.GetFileName(m_DbSourceName)
                System.IO.File.Copy(m_DbSourceName, strDbName, True)
                m_DbSourceName = strDbName
            End If

        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des Datas !." + vbCrLf + _
                             ex.Message, "SetDbDataSetup Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Exports three data sets through ObjCtrlData, which exists once a check has run, into the
    ''' Setup folder of the data path. Any exception is reported in a message box.
    ''' </summary>
    Private Sub SetDbDataSetup_xml()

        SetFlagsSetupDatas(True)

        Application.DoEvents()

        '----------------------------------------------------------------------------
        'Set DbDataSetup
        Try

            ' Unlike SetDbDataSetup, this folder comes from GetDataPath and not from the source
            ' file's location.
            Dim strSetupDir As String = AddDirSep(GetDataPath) & "Setup"
            If Not System.IO.Directory.Exists(strSetupDir) Then
                System.IO.Directory.CreateDirectory(strSetupDir)
            End If

            ' Each export is called in turn, so a failure in one skips the later ones and goes to
            ' the Catch.
            Call ObjCtrlData.SaveDatasXmlCadNorm(AddDirSep(strSetupDir) & "DataCadNorm.cdm")
            Call ObjCtrlData.SaveDatasXmlLyConvert(AddDirSep(strSetupDir) & "DataLyConvert.cly")
            Call ObjCtrlData.SaveDatasXmlLyIsol(AddDirSep(strSetupDir) & "DataLyIsol.ily")


        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des Datas !." + vbCrLf + _
                                         ex.Message, "SetDbDataSetup_xml Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#Region " Update Data Results... "
    ''' <summary>
    ''' Saves each client table whose check succeeded and returns the AND of the three save results.
    ''' </summary>
    Private Function UpdateClients(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                ' A step with a result other than Success is skipped, and its save field keeps its
                ' value from an earlier run.
                If iResultCtrlComClient = CtrlDataResult.Success Then
                    AddItem("Enregistre les Clients", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Clients"
                    iResultUpdateComClient = .UpdateComClient(ShowMessage)
                    SetUpdateItem(iResultUpdateComClient)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlComContact = CtrlDataResult.Success Then
                    AddItem("Enregistre les Contacts", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Contacts"
                    iResultUpdateComContact = .UpdateComContact(ShowMessage)
                    SetUpdateItem(iResultUpdateComContact)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlComObjet = CtrlDataResult.Success Then
                    AddItem("Enregistre les Objects", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Objects"
                    iResultUpdateComObjet = .UpdateComObjet(ShowMessage)
                    SetUpdateItem(iResultUpdateComObjet)
                End If
            End If

        End With

        ' The And of three Booleans is True only if every save field is True, including fields
        ' left from earlier runs for steps skipped this time.
        UpdateClients = iResultUpdateComClient And iResultUpdateComContact And iResultUpdateComObjet

    End Function

    ''' <summary>
    ''' Saves the four material tables. Unlike CtrlMateriel, it also requires the cutting list check
    ''' to have been Success before saving that table.
    ''' </summary>
    Private Function UpdateMateriel(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                If iResultCtrlMatEntete = CtrlDataResult.Success Then
                    AddItem("Enregistre les Entête", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Entête"
                    iResultUpdateMatEntete = .UpdateMatEntete(ShowMessage)
                    SetUpdateItem(iResultUpdateMatEntete)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlMatMateriel = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste Materiel"
                    iResultUpdateMatMateriel = .UpdateMatMateriel(ShowMessage)
                    SetUpdateItem(iResultUpdateMatMateriel)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlMatPrefabrication = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste Préfabrication", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste Préfabrication"
                    iResultUpdateMatPrefabrication = .UpdateMatPrefabrication(ShowMessage)
                    SetUpdateItem(iResultUpdateMatPrefabrication)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlMatDebitage = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste de débitage", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste de débitage"
                    iResultUpdateMatDebitage = .UpdateMatDebitage(ShowMessage)
                    SetUpdateItem(iResultUpdateMatDebitage)
                End If
            End If

        End With

        ' All four save results are combined, so the cutting list counts here even though its
        ' check did not count for the group flag.
        UpdateMateriel = iResultUpdateMatEntete And iResultUpdateMatMateriel And _
                         iResultUpdateMatPrefabrication And iResultUpdateMatDebitage
    End Function

    ''' <summary>
    ''' Saves the six symbol-management lists, each gated by its own check result.
    ''' </summary>
    Private Function UpdateInsert(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            '--------------------------------------------------------------------------------
            'Update Materiel
            If Not m_StopCtrl Then
                If iResultCtrlInsMateriel = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste Materiel"
                    iResultUpdateInsMateriel = .UpdateInsMateriel(ShowMessage)
                    SetUpdateItem(iResultUpdateInsMateriel)
                End If
            End If
            '----------------------------------------------------------------------------------
            If Not m_StopCtrl Then
                If iResultCtrlInsOptMateriel = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste des options Materiel", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste des options Materiel"
                    iResultUpdateInsOptMateriel = .UpdateInsOptMateriel(ShowMessage)
                    SetUpdateItem(iResultUpdateInsOptMateriel)
                End If
            End If
            '-------------------------------------------------------------------------------------
            'Update Type
            If Not m_StopCtrl Then
                If iResultCtrlInsType = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste de Type", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste de Type"
                    iResultUpdateInsType = .UpdateInsType(ShowMessage)
                    SetUpdateItem(iResultUpdateInsType)
                End If
            End If
            '----------------------------------------------------------------------------------
            If Not m_StopCtrl Then
                If iResultCtrlInsOptType = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste des options de Type", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste des options de Type"
                    iResultUpdateInsOptType = .UpdateInsOptType(ShowMessage)
                    SetUpdateItem(iResultUpdateInsOptType)
                End If
            End If

            '--------------------------------------------------------------------------------
            'Update Type Symbole
            If Not m_StopCtrl Then
                If iResultCtrlInsTypeSymbole = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste de Type Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste de Type Symbole"
                    iResultUpdateInsTypeSymbole = .UpdateInsTypeSymbole(ShowMessage)
                    SetUpdateItem(iResultUpdateInsTypeSymbole)
                End If
            End If
            '----------------------------------------------------------------------------------
            If Not m_StopCtrl Then
                If iResultCtrlInsOptTypeSymbole = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste des options de Type Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste des options de Type Symbole"
                    iResultUpdateInsOptTypeSymbole = .UpdateInsOptTypeSymbole(ShowMessage)
                    SetUpdateItem(iResultUpdateInsOptTypeSymbole)
                End If
            End If

            ' Forced to True, so only the six real save results decide the return value.
            iResultUpdateInsOptListInsert = True

        End With

        ' True only when each of the six lists was saved successfully, in this run or a previous
        ' one.
        UpdateInsert = iResultUpdateInsMateriel And iResultUpdateInsOptMateriel And _
                       iResultUpdateInsType And iResultUpdateInsOptType And _
                       iResultUpdateInsTypeSymbole And iResultUpdateInsOptTypeSymbole And _
                       iResultUpdateInsOptListInsert

    End Function

    ''' <summary>
    ''' Saves element dimensions and then radiator dimensions, each only if its own check succeeded.
    ''' </summary>
    Private Function UpdateCotes(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj
            '--------------------------------------------------------------------------------
            'Update Cotes
            If Not m_StopCtrl Then
                If iResultCtrlmCsl_Cotes = CtrlDataResult.Success Then
                    AddItem("Enregistre les Cotes Eléments", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Cotes Eléments"
                    iResultUpdatemCsl_Cotes = .UpdatemCsl_Cotes(ShowMessage)
                    SetUpdateItem(iResultUpdatemCsl_Cotes)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlmRad_Cotes = CtrlDataResult.Success Then
                    AddItem("Enregistre les Cotes Radiateurs", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Cotes Radiateurs"
                    iResultUpdatemRad_Cotes = .UpdatemRad_Cotes(ShowMessage)
                    SetUpdateItem(iResultUpdatemRad_Cotes)
                End If
            End If

        End With

        UpdateCotes = iResultUpdatemCsl_Cotes And iResultUpdatemRad_Cotes

    End Function

    ''' <summary>
    ''' Saves the four CadNorm tables in check order: alias, category, group and group alias.
    ''' </summary>
    Private Function UpdateCadNorm(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                If iResultCtrlCadNorm_Alias = CtrlDataResult.Success Then
                    AddItem("Enregistre les Alias de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Alias de CadNorm"
                    iResultUpdateCadNorm_Alias = .UpdateCadNorm_Alias(ShowMessage)
                    SetUpdateItem(iResultUpdateCadNorm_Alias)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlCadNorm_Categorie = CtrlDataResult.Success Then
                    AddItem("Enregistre les Catégories de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Catégories de CadNorm"
                    iResultUpdateCadNorm_Categorie = .UpdateCadNorm_Categorie(ShowMessage)
                    SetUpdateItem(iResultUpdateCadNorm_Categorie)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlCadNorm_Groupe = CtrlDataResult.Success Then
                    AddItem("Enregistre les Groupes de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Groupes de CadNorm"
                    iResultUpdateCadNorm_Groupe = .UpdateCadNorm_Groupe(ShowMessage)
                    SetUpdateItem(iResultUpdateCadNorm_Groupe)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlCadNorm_Groupe_Alias = CtrlDataResult.Success Then
                    AddItem("Enregistre les Groupes d'Alias de CadNorm", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Groupes d'Alias de CadNorm"
                    iResultUpdateCadNorm_Groupe_Alias = .UpdateCadNorm_Groupe_Alias(ShowMessage)
                    SetUpdateItem(iResultUpdateCadNorm_Groupe_Alias)
                End If
            End If

        End With

        ' All four save results must be True.
        UpdateCadNorm = iResultUpdateCadNorm_Alias And iResultUpdateCadNorm_Groupe And iResultUpdateCadNorm_Groupe_Alias And iResultUpdateCadNorm_Categorie

    End Function

    ''' <summary>
    ''' Saves the converter models and then the layer lists, each only if its own check succeeded.
    ''' </summary>
    Private Function UpdateLayersConverter(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                If iResultCtrlLyConvert_Model = CtrlDataResult.Success Then
                    AddItem("Enregistre les Modèles du convertisseurdes Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Modèles du convertisseurdes Calques"
                    iResultUpdateLyConvert_Model = .Update_LyConvert_Model(ShowMessage)
                    SetUpdateItem(iResultUpdateLyConvert_Model)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlLyConvert_Layers = CtrlDataResult.Success Then
                    AddItem("Enregistre les listes de Calques du convertisseurdes Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les listes de Calques du convertisseurdes Calques"
                    iResultUpdateLyConvert_Layers = .Update_LyConvert_Layers(ShowMessage)
                    SetUpdateItem(iResultUpdateLyConvert_Layers)
                End If
            End If

        End With

        UpdateLayersConverter = iResultUpdateLyConvert_Model And iResultUpdateLyConvert_Layers

    End Function

    ''' <summary>
    ''' Saves the isolation groups and then their detail lists, each only if its own check
    ''' succeeded.
    ''' </summary>
    Private Function UpdateLayersIsol(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj

            If Not m_StopCtrl Then
                If iResultCtrlLayersGrpIsol = CtrlDataResult.Success Then
                    AddItem("Enregistre les groupes d'isolements des Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les groupes d'isolements des Calques"
                    iResultUpdateLayersGrpIsol = .UpdateLayersGrpIsol(ShowMessage)
                    SetUpdateItem(iResultUpdateLayersGrpIsol)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlLayersNameIsol = CtrlDataResult.Success Then
                    AddItem("Enregistre le détail des groupes d'isolements des Calques", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre le détail des groupes d'isolements des Calques"
                    iResultUpdateLayersNameIsol = .UpdateLayersNameIsol(ShowMessage)
                    SetUpdateItem(iResultUpdateLayersNameIsol)
                End If
            End If

        End With

        UpdateLayersIsol = iResultUpdateLayersGrpIsol And iResultUpdateLayersNameIsol

    End Function

    ''' <summary>
    ''' Saves the three object-property lists in the order they were checked.
    ''' </summary>
    Private Function UpdatePrpObjets(ByVal CtrlObj As CsCtrlData, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj
            '--------------------------------------------------------------------------------
            'Update Objets Types
            If Not m_StopCtrl Then
                If iResultCtrlPrpObjetsTypes = CtrlDataResult.Success Then
                    AddItem("Enregistre les Types d'Objets", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Types d'Objets"
                    iResultUpdatePrpObjetsTypes = .UpdatePrpObjectsTypes(ShowMessage)
                    SetUpdateItem(iResultUpdatePrpObjetsTypes)
                End If
            End If
            '--------------------------------------------------------------------------------
            'Update Objet Type
            If Not m_StopCtrl Then
                If iResultCtrlPrpObjetType = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste de Types d'Objets", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste de Types d'Objets"
                    iResultUpdatePrpObjetType = .UpdatePrpObjectType(ShowMessage)
                    SetUpdateItem(iResultUpdatePrpObjetType)
                End If
            End If
            '--------------------------------------------------------------------------------
            'Update Calibrage
            If Not m_StopCtrl Then
                If iResultCtrlPrpCalibrage = CtrlDataResult.Success Then
                    AddItem("Enregistre la liste de Calibrage", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre la liste de Calibrage"
                    iResultUpdatePrpCalibrage = .UpdatePrpCalibrage(ShowMessage)
                    SetUpdateItem(iResultUpdatePrpCalibrage)
                End If
            End If
        End With

        UpdatePrpObjets = iResultUpdatePrpObjetsTypes And iResultUpdatePrpObjetType And iResultUpdatePrpCalibrage

    End Function

    ''' <summary>
    ''' Saves through ObjCtrlReference: article references first, then insertion options.
    ''' </summary>
    Private Function UpdateInsReferenceArticle(ByVal CtrlObj As CsCtrlReference, ByVal ShowMessage As Boolean) As Boolean

        With CtrlObj
            '--------------------------------------------------------------------------------
            'Update Références d'Articles
            If Not m_StopCtrl Then
                If iResultCtrlInsReferenceArticle = CtrlDataResult.Success Then
                    AddItem("Enregistre les Références d'Articles de Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Références d'Articles de Symbole"
                    iResultUpdateInsReferenceArticle = .UpdateInsReferenceArticle(ShowMessage)
                    SetUpdateItem(iResultUpdateInsReferenceArticle)
                End If
            End If

            If Not m_StopCtrl Then
                If iResultCtrlInsOptInsert = CtrlDataResult.Success Then
                    AddItem("Enregistre les Options d'insertion de Symbole", "En Cours", CType(ImageList.Images("Ctrl_SaveData"), Bitmap))
                    Me.StatusBar.Text = "Enregistre les Options d'insertion de Symbole"
                    iResultUpdateInsOptInsert = .UpdateInsOptInsert(ShowMessage)
                    SetUpdateItem(iResultUpdateInsOptInsert)
                End If
            End If

        End With

        ' True only if both save fields are True.
        UpdateInsReferenceArticle = iResultUpdateInsReferenceArticle And iResultUpdateInsOptInsert

    End Function

    ''' <summary>
    ''' Marks the current save row with the saved or error icon. It adds one to NbUpdated in both
    ''' cases, so a failed save still moves the bar.
    ''' </summary>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)
        If iResultUpdate = True Then
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_DataSaved"), Bitmap))
        Else
            SetSubItem("Status", "Erreur", CType(ImageList.Images("Ctrl_2"), Bitmap))
        End If
        NbUpdated += 1

    End Sub

#End Region

#End Region

#Region " Statut  "
    '------------------------------------------------------------------------------------------------------
    '   Initialisation 
    '------------------------------------------------------------------------------------------------------
    Public Sub ItemsClear()
        ' Removing the rows does not clear m_Item, so SetSubItem can still write to the last row
        ' until AddItem makes a new one.
        LvwStatus.Items.Clear()
    End Sub
    ''' <summary>
    ''' Appends a status row and makes it m_Item, the row that SetItem, SetSubItem and the check
    ''' events update next. This is why each step calls AddItem before running its check.
    ''' </summary>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap) As Infragistics.Win.UltraWinListView.UltraListViewItem

        Dim i As Integer
        Dim iCount = LvwStatus.Items.Count

        ' ReDim takes an upper bound, so the array has one more slot than there are sub-item
        ' columns. For example, 3 columns give indexes 0 to 3.
        ReDim m_SubItemArray(LvwStatus.SubItemColumns.Count)

        For i = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(i) = New Infragistics.Win.UltraWinListView.UltraListViewSubItem
        Next i

        ' Only the first sub-item gets text; the count sub-items start empty and are filled by the
        ' check events.
        m_SubItemArray(0).Value = SubItemString

        ' The new row becomes the shared current row, replacing the one earlier steps were
        ' updating.
        m_Item = New Infragistics.Win.UltraWinListView.UltraListViewItem(ItemString, m_SubItemArray) With {.Tag = ""}

        m_Item.Appearance.Image = Image
        ' The row is added at the end, so SynchroniseItem can find it as the last item.
        LvwStatus.Items.Add(m_Item)

        Call SynchroniseItem()
        Application.DoEvents()

        Return m_Item

    End Function
    ''' <summary>
    ''' Selects and activates the last row so the step in progress is the highlighted one.
    ''' </summary>
    Private Sub SynchroniseItem()

        ' Expects at least one row; it is only called right after AddItem adds one.
        Dim iItem As Infragistics.Win.UltraWinListView.UltraListViewItem = LvwStatus.Items(LvwStatus.Items.Count - 1)

        ' The True argument is passed to ISelectionManager.SelectItem along with the new row.
        CType(LvwStatus, Infragistics.Win.ISelectionManager).SelectItem(iItem, True)
        iItem.Activate()

    End Sub
    ''' <summary>
    ''' Rewrites the text, icon and first sub-item of the current row; it does nothing when no row
    ''' has been added yet.
    ''' </summary>
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item
                .Value = ItemString
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Changes the icon along with the named sub-item, which is how steps show finished or error on
    ''' their row.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String, ByVal Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item

                .Appearance.Image = Image
                .SubItems(Key).Value = SubItemString

            End With
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Changes only the text, leaving the icon alone; the check events use it for the count
    ''' columns.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String)
        If m_Item IsNot Nothing Then
            With m_Item
                .SubItems(Key).Value = SubItemString
            End With
        End If
        Application.DoEvents()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '   Get Db source......
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetFlagsGetDbSource(ByVal Flag As Boolean)

        ' With True, only the source field and Annuler are usable. Ctrl is shown but disabled,
        ' which the stopped path then turns back on.
        ChpDatasource.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnCtrl.Visible = Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag
        BtnCtrl.Enabled = Not Flag
        BtnStop.Enabled = Not Flag

    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '   Start, Contrôle, SetupDatas et Xml....
    '----------------------------------------------------------------------------------------------------------------
    Private Sub SetFlagsStartCtrl(ByVal Flag As Boolean)

        ' With True, the dialog enters the running state: only Stop is visible and enabled, and
        ' Ok, Annuler and the source field are locked.
        ChpDatasource.Enabled = Not Flag

        BtnStop.Visible = Flag
        BtnStop.Enabled = Flag

        BtnCtrl.Visible = Not Flag
        BtnCtrl.Enabled = Not Flag

        BtnSetupDatas.Visible = Not Flag
        BtnSetupDatas.Enabled = Not Flag
        BtnSetupDatas_xml.Visible = Not Flag
        BtnSetupDatas_xml.Enabled = Not Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Not Flag

    End Sub
    ''' <summary>
    ''' With True, the ready state: Ctrl, Ok, Annuler and the source field are usable, and Stop and
    ''' the setup buttons are hidden.
    ''' </summary>
    Private Sub SetFlagsCtrl(ByVal Flag As Boolean)

        ChpDatasource.Enabled = Flag

        BtnCtrl.Visible = Flag
        BtnCtrl.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnStop.Enabled = Not Flag

        BtnSetupDatas.Visible = Not Flag
        BtnSetupDatas.Enabled = Not Flag
        BtnSetupDatas_xml.Visible = Not Flag
        BtnSetupDatas_xml.Enabled = Not Flag

        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag

    End Sub
    ''' <summary>
    ''' With True, both setup buttons are offered and Annuler stays enabled, while Ok is disabled
    ''' until a setup button has been used.
    ''' </summary>
    Private Sub SetFlagsStartSetupDatas(ByVal Flag As Boolean)

        ChpDatasource.Enabled = Not Flag

        BtnSetupDatas.Visible = Flag
        BtnSetupDatas.Enabled = Flag
        BtnSetupDatas_xml.Visible = Flag
        BtnSetupDatas_xml.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnStop.Enabled = Not Flag

        BtnCtrl.Visible = Not Flag
        BtnCtrl.Enabled = Not Flag

        ' Ok is only enabled again by SetFlagsSetupDatas, which each setup button calls.
        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag

    End Sub
    ''' <summary>
    ''' With True, the state after a setup action: the setup buttons stay usable and Ok, Annuler and
    ''' the source field are enabled.
    ''' </summary>
    Private Sub SetFlagsSetupDatas(ByVal Flag As Boolean)

        ChpDatasource.Enabled = Flag

        BtnSetupDatas.Visible = Flag
        BtnSetupDatas.Enabled = Flag
        BtnSetupDatas_xml.Visible = Flag
        BtnSetupDatas_xml.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnStop.Enabled = Not Flag

        BtnCtrl.Visible = Not Flag
        BtnCtrl.Enabled = Not Flag

        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag

    End Sub
    ''' <summary>
    ''' The final state: only Ok is enabled, so closing saves the window size. The xml setup button
    ''' is left as it was.
    ''' </summary>
    Public Sub SetEndCtrl()

        BtnOk.Enabled = True
        BtnStop.Visible = False
        BtnCtrl.Enabled = False
        ' Only BtnSetupDatas is hidden here; BtnSetupDatas_xml keeps its current visibility.
        BtnSetupDatas.Visible = False

        BtnAnnuler.Enabled = False

        Application.DoEvents()

    End Sub

#End Region

#Region "Propriétés"

    '----------------------------------------------------------------------------------------------------------------
    '   Ctrl Datas Init
    '----------------------------------------------------------------------------------------------------------------
    Public Sub InitNewControleColl()

        ' Builds the nine check groups in the order Controle runs them, all flagged on. It
        ' replaces any collection set before.
        Dim ControleItem As New ControleItem
        Dim ControleColl As New ControleColl

        ' Key and ControleName must equal the Case labels in Controle. SetOptionsControle looks
        ' items up by Key, so the keys should be unique.
        ControleItem.Key = "Client"
        ControleItem.ControleName = "Client"
        ControleItem.ControleDésignation = "Contrôle les Clients"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les Clients"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "Materiel"
        ControleItem.ControleName = "Materiel"
        ControleItem.ControleDésignation = "Contrôle de la Sortie de Materiel"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle de la Sortie de Materiel"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "Gestion Symbole"
        ControleItem.ControleName = "Gestion Symbole"
        ControleItem.ControleDésignation = "Contrôle les listes de la gestion de symbole"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les liste de la gestion de symbole"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "Cotes"
        ControleItem.ControleName = "Cotes"
        ControleItem.ControleDésignation = "Contrôle les listes de Cotes"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les liste de Cotes"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "CadNorm"
        ControleItem.ControleName = "CadNorm"
        ControleItem.ControleDésignation = "Contrôle Les Listes de CadNorm"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle Les Listes de CadNorm"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "CadNorm_LyConvert"
        ControleItem.ControleName = "CadNorm_LyConvert"
        ControleItem.ControleDésignation = "Contrôle Les Listes du convertisseur de Calques"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle Les Listes du convertisseur de Calques"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "LayersIsol"
        ControleItem.ControleName = "LayersIsol"
        ControleItem.ControleDésignation = "Contrôle les groupes d'isolements des Calques"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les groupes d'isolements des Calques"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "PrpObjets"
        ControleItem.ControleName = "PrpObjets"
        ControleItem.ControleDésignation = "Contrôle les Propriétés d'Objets"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les Propriétés d'Objets"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ControleItem = New ControleItem
        ControleItem.Key = "InsReference"
        ControleItem.ControleName = "InsReference"
        ControleItem.ControleDésignation = "Contrôle les Références de Symbole"
        ControleItem.ControleFlag = True
        ControleItem.MsgTitle = "Contrôle les données SELREVEL"
        ControleItem.MsgItem = "Contrôle les Références de Symbole"
        ControleItem.MsgSubItem = ""
        ControleColl.Add(ControleItem)

        ' Must run before Shown so that InitOptions lists these groups.
        m_ControleColl = ControleColl

    End Sub
    '----------------------------------------------------------------------------------------------------------------
    '   Ctrl Datas d'une source
    '----------------------------------------------------------------------------------------------------------------
    Private Function CtrlSource(Optional ByVal DataSourceName As String = "") As CtrlDataResult

        ' The only failure it reports is NotDataSource, when the opened connection is not a valid
        ' database.
        CtrlSource = CtrlDataResult.Success

        AddItem("Contrôle la Base Source...", "En Cours", CType(ImageList.Images("Ctrl_0"), Bitmap))

        ' Shown always passes a path, so the constructor without a name is only used when a caller
        ' passes an empty one.
        If DataSourceName = String.Empty Then
            m_DbSourceConnection = New CsDatasOleDbConnection(True)
        Else
            ' The previous connection, including one given to the constructor, is replaced by this
            ' new one.
            m_DbSourceConnection = New CsDatasOleDbConnection(DataSourceName, False, True)
        End If

        ' On failure the row added above keeps its in-progress state, and Shown then marks it as
        ' an error.
        If Not m_DbSourceConnection.DataBaseIsValid Then
            CtrlSource = CtrlDataResult.NotDataSource
        Else
            SetSubItem("Status", "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))
            m_DbSourceVersion = m_DbSourceConnection.VersionDataBase
            ' Replaces the path with the name the connection reports, and Shown then shows that
            ' name.
            m_DbSourceName = m_DbSourceConnection.DataBaseName
            AddItem("DbSource version : " & m_DbSourceVersion, "Terminé", CType(ImageList.Images("Ctrl_1"), Bitmap))

            CtrlSource = CtrlDataResult.Success
        End If

    End Function

#End Region

#Region " Options "

    ''' <summary>
    ''' Fills LwOption with one checkable row per collection item. Each row's Tag holds its
    ''' ControleItem, so SetOptionsControle can find the item again by Key.
    ''' </summary>
    Private Sub InitOptions()

        Dim ControleItem As ControleItem
        Dim Item As Infragistics.Win.UltraWinListView.UltraListViewItem

        LwOption.Items.Clear()

        ' Locks the buttons while the options are being filled; Shown sets the final state after
        ' the source check.
        SetFlagsStartCtrl(True)

        If m_ControleColl IsNot Nothing Then
            If m_ControleColl.Count > 0 Then
                For Each ControleItem In m_ControleColl

                    With LwOption
                        ' The row shows the item's designation, and its check box mirrors
                        ' ControleFlag.
                        Item = New UltraListViewItem With {.Value = ControleItem.ControleDésignation, .Tag = ControleItem}

                        If ControleItem.ControleFlag Then
                            Item.CheckState = CheckState.Checked
                        Else
                            Item.CheckState = CheckState.Unchecked
                        End If

                        .Items.Add(Item)
                    End With
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies each option row's check state into ControleFlag of the collection item with the same
    ''' Key, so ticks changed since Shown apply to the next run.
    ''' </summary>
    Private Sub SetOptionsControle()
        Dim Item As Infragistics.Win.UltraWinListView.UltraListViewItem
        Dim ControleItem As ControleItem

        For Each Item In LwOption.Items
            ' The Tag was set to a ControleItem in InitOptions, so the cast holds for every row
            ' built there.
            ControleItem = CType(Item.Tag, ControleItem)
            With ControleItem
                ' The lookup goes through m_ControleColl by Key instead of changing the tagged
                ' item directly, so the flag lands on the current collection even if it was
                ' replaced after InitOptions.
                m_ControleColl.Key(.Key).ControleFlag = (Item.CheckState = CheckState.Checked)
            End With
        Next

        If m_ControleColl IsNot Nothing Then
            If m_ControleColl.Count > 0 Then
                For Each ControleItem In m_ControleColl
                    With ControleItem
                        Dim glop As Boolean = .ControleFlag
                    End With
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double-click toggles the row's check, just as clicking the check box does;
    ''' SetOptionsControle reads the result when the next check starts.
    ''' </summary>
    Private Sub LwOption_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles LwOption.ItemDoubleClick
        If e.Item.CheckState = Windows.Forms.CheckState.Checked Then
            e.Item.CheckState = Windows.Forms.CheckState.Unchecked
        Else
            e.Item.CheckState = Windows.Forms.CheckState.Checked
        End If
    End Sub

#End Region

End Class
