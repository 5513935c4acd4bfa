' A dialog that clears groups of data through a CsClearDatas worker and logs each step as a row in
' the LvwStatus list view. When the form is shown it loads its size and source path from the
' registry, lists the entries of m_ClearDatasColl as checkable options, and checks that the chosen
' .accdb file opens over OleDb. Pressing Clear runs Clear, which copies the ticks back into the
' collection, passes the connection, name, version and ClearAlls to the worker, and runs one
' Clear* group function for each ticked entry, matched by ClearName. The worker's StartClear,
' DataRowAdd and EndClear events drive the progress bar and the counters of the current row. Every
' step first tests the shared m_StopClear flag, and each status helper edits m_Item, the row most
' recently added by AddItem, so a SetSubItem call always follows the AddItem it belongs to.
Option Compare Text
Imports MelviBex
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinEditors
Imports Microsoft.VisualBasic.FileIO
Public Class CFClearDatas
    ''' <summary>
    ''' Created with the form, so DsSource returns an empty DataSet until a caller assigns another
    ''' one.
    ''' </summary>
    Private m_DsSource As New DataSet
    Private m_DbSourceName As String
    ''' <summary>
    ''' Set by CtrlOleDbSource from the connection's VersionDataBase and handed to the worker in
    ''' Clear. It is reset to empty at the start of every source check.
    ''' </summary>
    Private m_DbSourceVersion As String
    Private m_DbCibleVersion As String
    ''' <summary>
    ''' Replaced with a new connection on every CtrlOleDbSource call, so it always belongs to the
    ''' most recently checked file.
    ''' </summary>
    Private m_DbSourceConnectionOleDb As CsDatasOleDbConnection
    ''' <summary>
    ''' The list of clearable groups. Callers set it through the property or through
    ''' InitNewClearDatasColl, and Clear reassigns it. InitOptions builds the option checkboxes from
    ''' it.
    ''' </summary>
    Private m_ClearDatasColl As ClearDatasColl
    Private m_ClearAlls As Boolean
    ''' <summary>
    ''' Result of the most recent CtrlBaseSource call, made on Shown or after a file is picked.
    ''' </summary>
    Private m_iResult As ClearDataResult
    ''' <summary>
    ''' Raised by the Stop button and tested before every clear and save step. It stays True until
    ''' the next Clear click resets it, so a stopped run skips everything after it.
    ''' </summary>
    Private m_StopClear As Boolean
    ''' <summary>
    ''' The row that SetItem and both SetSubItem overloads modify. AddItem replaces it with each new
    ''' row, and the Item property exposes it.
    ''' </summary>
    Private m_Item As UltraListViewItem
    ''' <summary>
    ''' Rebuilt by every AddItem call, so it only holds the sub items of the newest row.
    ''' </summary>
    Private m_SubItemArray() As UltraListViewSubItem
    ''' <summary>
    ''' Created on the first Clear and then reused, so its StopClear flag and its event handlers
    ''' stay in place across runs.
    ''' </summary>
    Private WithEvents ClearObj As CsClearDatas

    ''' <summary>
    ''' Results for the sCom group. The g flag is True only when every clear step of the group
    ''' returned Success. Each iResultClears field keeps one step's ClearDataResult, and the
    ''' matching Boolean keeps the outcome of its save step. All of them persist between runs.
    ''' </summary>
    Private gResultUpdatesCom As Boolean
    Private iResultClearsComClient As ClearDataResult
    Private iResultClearsComContact As ClearDataResult
    Private iResultClearsComObjet As ClearDataResult
    Private iResultClearsComEtiquette As ClearDataResult
    Private iResultClearsComEtiquette_Catégorie As ClearDataResult
    Private iResultUpdatesComClient As Boolean
    Private iResultUpdatesComContact As Boolean
    Private iResultUpdatesComObjet As Boolean
    Private iResultUpdatesComEtiquette As Boolean
    Private iResultUpdatesComEtiquette_Catégorie As Boolean

    ''' <summary>
    ''' Results for the sMat group, following the same pattern as sCom: one ClearDataResult per
    ''' clear step and one Boolean per save step.
    ''' </summary>
    Private gResultUpdatesMat As Boolean
    Private iResultClearsMatEntête As ClearDataResult
    Private iResultClearsMatMateriel As ClearDataResult
    Private iResultClearsMatPrefabrication As ClearDataResult
    Private iResultClearsMatDebitage As ClearDataResult
    Private iResultClearsMatReference As ClearDataResult
    Private iResultUpdatesMatEntête As Boolean
    Private iResultUpdatesMatMateriel As Boolean
    Private iResultUpdatesMatPrefabrication As Boolean
    Private iResultUpdatesMatDebitage As Boolean
    Private iResultUpdatesMatReference As Boolean

    ''' <summary>
    ''' Clear results for the pIns group, one per step, read back by ClearpIns and used by
    ''' UpdatepIns to decide which tables to save.
    ''' </summary>
    Private gResultUpdatepIns As Boolean
    Private iResultClearpInsArticle As ClearDataResult
    Private iResultClearpInsReference As ClearDataResult
    Private iResultClearpInsMateriel As ClearDataResult
    Private iResultClearpInsType As ClearDataResult
    Private iResultClearpInsTypeSymbole As ClearDataResult
    Private iResultClearpIns_Opt_Materiel As ClearDataResult
    Private iResultClearpIns_Opt_Type As ClearDataResult
    Private iResultClearpIns_Opt_TypeSymbole As ClearDataResult
    Private iResultClearpIns_Opt_ListInsert As ClearDataResult

    ''' <summary>
    ''' Save outcomes for the pIns tables. Each stays at its earlier value (False on the first run)
    ''' when its save is not attempted.
    ''' </summary>
    Private iResultUpdatepInsMateriel As Boolean
    Private iResultUpdatepInsType As Boolean
    Private iResultUpdatepInsTypeSymbole As Boolean
    Private iResultUpdatepIns_Opt_Materiel As Boolean
    Private iResultUpdatepIns_Opt_Type As Boolean
    Private iResultUpdatepIns_Opt_TypeSymbole As Boolean
    Private iResultUpdatepIns_Opt_ListInsert As Boolean
    Private iResultUpdatepIns_Reference_Article As Boolean


    ''' <summary>
    ''' The mCsl, mRad, LyIsol, CadNorm and Prp groups only have clear steps. Their g flags are True
    ''' only when all of the group's steps return Success.
    ''' </summary>
    Private gResultUpdatemCsl As Boolean
    Private iResultClearmCsl_Cotes As ClearDataResult

    Private gResultUpdatemRad As Boolean
    Private iResultClearmRad_Cotes As ClearDataResult

    Private gResultUpdateLyIsol As Boolean
    Private iResultClearLyIsol_GroupeName As ClearDataResult
    Private iResultClearLyIsol_LayerName As ClearDataResult

    Private gResultUpdateCadNorm As Boolean
    Private iResultClearCadNorm_Alias As ClearDataResult
    Private iResultClearCadNorm_Groupe As ClearDataResult
    Private iResultClearCadNorm_Groupe_Alias As ClearDataResult

    Private gResultUpdatePrp As Boolean
    Private iResultClearPrp_Calibrage As ClearDataResult
    Private iResultClearPrp_Elevation As ClearDataResult
    Private iResultClearPrp_EuTpe As ClearDataResult
    Private iResultClearPrp_EuTpeManchon As ClearDataResult
    Private iResultClearPrp_EuTpeSilent As ClearDataResult
    Private iResultClearPrp_EuTpeSilentManchon As ClearDataResult
    Private iResultClearPrp_EuTpeSilentUnion As ClearDataResult
    Private iResultClearPrp_EuTpeUnion As ClearDataResult
    Private iResultClearPrp_ObjectsTypes As ClearDataResult
    Private iResultClearPrp_ObjectType As ClearDataResult

    ''' <summary>
    ''' NbToUpdate counts the clear steps that ended in Success or NotDataSource. NbUpdated counts
    ''' every save attempted, whatever its outcome. Clear resets both to zero.
    ''' </summary>
    Private NbToUpdate As Integer
    Private NbUpdated As Integer

    ''' <summary>
    ''' Must be set, or InitNewClearDatasColl called, before the form is shown, because InitOptions
    ''' reads it in the Shown handler.
    ''' </summary>
    Public Property ClearDatasColl() As ClearDatasColl
        Get
            ClearDatasColl = m_ClearDatasColl
        End Get
        Set(ByVal value As ClearDatasColl)
            m_ClearDatasColl = value
        End Set
    End Property
    ''' <summary>
    ''' Passed unchanged to the worker's ClearAlls at the start of each Clear.
    ''' </summary>
    Public Property ClearAlls() As Boolean
        Get
            ClearAlls = m_ClearAlls
        End Get
        Set(ByVal value As Boolean)
            m_ClearAlls = value
        End Set
    End Property
    ''' <summary>
    ''' A value set before the form is shown is overwritten, because GetRegValues assigns
    ''' m_DbSourceName from the registry or its default when the form is shown.
    ''' </summary>
    Public Property DbSourceName() As String
        Get
            DbSourceName = m_DbSourceName
        End Get
        Set(ByVal value As String)
            m_DbSourceName = value
        End Set
    End Property
    ''' <summary>
    ''' Replaced by the connection that CtrlOleDbSource opens during Shown or after a file is
    ''' picked.
    ''' </summary>
    Public Property DbSourceConnection() As CsDatasOleDbConnection
        Get
            DbSourceConnection = m_DbSourceConnectionOleDb
        End Get
        Set(ByVal value As CsDatasOleDbConnection)
            m_DbSourceConnectionOleDb = value
        End Set
    End Property
    ''' <summary>
    ''' Empty until a source file passes CtrlOleDbSource.
    ''' </summary>
    Public ReadOnly Property DbSourceVersion() As String
        Get
            DbSourceVersion = m_DbSourceVersion
        End Get
    End Property
    Public Property DsSource() As DataSet
        Get
            DsSource = m_DsSource
        End Get
        Set(ByVal value As DataSet)
            m_DsSource = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a row here redirects the later SetItem and SetSubItem calls to that row.
    ''' </summary>
    Public Property Item() As UltraListViewItem
        Get
            Item = m_Item
        End Get
        Set(ByVal value As UltraListViewItem)
            m_Item = value
        End Set
    End Property
    ''' <summary>
    ''' The path is stored, and adopted as the source name, only when the text box names an existing
    ''' file, so a mistyped path keeps the previously stored value. The window size is always
    ''' stored. It is called only from the Ok button, just before closing.
    ''' </summary>
    Private Sub SetRegValues()
        If System.IO.File.Exists(ChpDatasource.Text) Then
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "DataSource", ChpDatasource.Text, False)
            m_DbSourceName = ChpDatasource.Text
        End If

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "Width", Me.Width, False)
    End Sub
    ''' <summary>
    ''' When no size is stored, the form opens at 300 by 300.
    ''' </summary>
    Private Sub GetRegValues()
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "Height", 300, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "Width", 300, False)

        ' Registry value names are case-insensitive, so "Datasource" here reads the "DataSource"
        ' value written by SetRegValues. With no stored value, the default is Setup\SELREVEL.accdb
        ' under the data path.
        m_DbSourceName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSCLEARDATAS", "Datasource", CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "Setup\SELREVEL.accdb", False)
        ' The text box shows the loaded path even when the file is missing. CtrlBaseSource reports
        ' that case.
        ChpDatasource.Text = m_DbSourceName
    End Sub
    ''' <summary>
    ''' The order matters. GetRegValues must run before CtrlBaseSource because it supplies
    ''' m_DbSourceName, and InitOptions leaves only Stop enabled until the result of the check
    ''' re-enables the controls through SetFlagsGetDbSource or SetFlagsClear.
    ''' </summary>
    Private Sub CFdlgClear_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Call GetRegValues()
        Call InitOptions()
        Call ItemsClear()

        LvwStatus.Enabled = True
        ' Clear and Stop share one position, because the flag routines only ever make one of the
        ' two visible at a time.
        BtnClearDatas.Location = BtnStop.Location
        LvwStatus.SubItemColumns.Item("Status").Width = 75
        ' The main column takes the width left after the three sub item columns and a margin of
        ' 35. For example, a 600-pixel form with columns of 75, 60 and 60 gives 600 - 75 - 60 - 60
        ' - 35 = 370.
        LvwStatus.MainColumn.Width = Me.Width - LvwStatus.SubItemColumns.Item("Status").Width - LvwStatus.SubItemColumns.Item("NbItems").Width - LvwStatus.SubItemColumns.Item("NbAdd").Width - 35

        ProgressBar.Value = 0
        ProgressBar.Refresh()
        m_iResult = CtrlBaseSource()
        ProgressBar.Value = 50
        ProgressBar.Refresh()
        If m_iResult <> ClearDataResult.Success Then
            Call SetFlagsGetDbSource(True)
            ' Marks the last row logged by the check as an error. On the NotDataSource path this
            ' is the "Contrôle la Base Source" row, which CtrlOleDbSource left "En Cours".
            Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
        Else
            Call SetFlagsClear(True)
            Call AddItem("Pressez Clear ou Annuler", "En Cours", ImageList.Images("Ctrl_0"))
        End If
        ProgressBar.Value = 100
        ProgressBar.Refresh()
    End Sub
    ''' <summary>
    ''' Starts from ErrorDatasource and only improves on it when the name is not empty and the file
    ''' exists. In that case the result is whatever CtrlOleDbSource returns, Success or
    ''' NotDataSource. An empty name or a missing file shows a message box, marks the row as an
    ''' error, switches to source selection and empties the progress bar.
    ''' </summary>
    Private Function CtrlBaseSource() As ClearDataResult
        CtrlBaseSource = ClearDataResult.ErrorDatasource
        Call AddItem("Recherche la base Source...", "En Cours", ImageList.Images("Ctrl_0"))
        If m_DbSourceName <> "" Then
            If System.IO.File.Exists(m_DbSourceName) Then
                Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))
                CtrlBaseSource = CtrlOleDbSource()
            Else
                Call MessageBox.Show("la base de donnée <" & m_DbSourceName & "> n'existe pas !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
                Call SetFlagsGetDbSource(True)
                ProgressBar.Value = 0
                ProgressBar.Refresh()
            End If
        Else
            Call MessageBox.Show("Le Nom de la base de donnée ne peut pas être Vide !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
            Call SetFlagsGetDbSource(True)
            ProgressBar.Value = 0
            ProgressBar.Refresh()
        End If
    End Function
    ''' <summary>
    ''' A single handler serves all four buttons and dispatches on the control's Name. The progress
    ''' bar is reset to a 0 to 100 range both before and after, undoing the Maximum that StartClear
    ''' set during a run.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnClearDatas.Click, BtnStop.Click
        Dim Btn As UltraButton = CType(sender, UltraButton)

        Dim _iResult As ClearDataResult

        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()

        '   initialisation
        Select Case Btn.Name
            ' Option Compare Text makes these Name matches, and the ClearName matches in Clear,
            ' case-insensitive.
            Case "BtnOk"
                Call SetRegValues()
                Call Me.Close()
            Case "BtnAnnuler"
                Call Me.Close()
            Case "BtnStop"
                ' Stop only raises the flags. It is processed while Clear is still running because
                ' AddItem and SetSubItem call Application.DoEvents, and the running loop sees the
                ' flag at its next step check.
                m_StopClear = True
                If Not ClearObj Is Nothing Then
                    ClearObj.StopClear = True
                End If
            Case "BtnClearDatas"
                Tab.Tabs(0).Selected = True
                ' Closes the pending "Pressez Clear ou Annuler" row before the run starts logging.
                Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))
                ' After a stopped run, both stop flags have to be lowered before rerunning,
                ' otherwise every step would be skipped at once. The old log is also wiped.
                If m_StopClear Then
                    m_StopClear = False
                    If Not ClearObj Is Nothing Then
                        ClearObj.StopClear = False
                    End If
                    Call ItemsClear()
                End If
                Application.DoEvents()
                Call AddItem("Initialisation", "", ImageList.Images(5))
                ' The result is Success unless an exception escaped a group. Step failures inside
                ' a group only show in the row status and in messages.
                _iResult = Clear(m_ClearDatasColl, True)
                ' A stopped run re-enables the source controls and the Clear button so that the
                ' user can try again.
                If m_StopClear Then
                    Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))
                    Call AddItem("Initialisation Stoppé", "", ImageList.Images("Ctrl_Stop"))
                    Call SetFlagsGetDbSource(True)
                    BtnClearDatas.Enabled = True
                Else
                    Call AddItem("Initialisation Terminé", "", ImageList.Images("Ctrl_Info"))
                    ' Success leaves only Ok active through SetEndClear. ErrorDbIdems and
                    ' ErrorClear return to source selection. Any other value keeps the running
                    ' layout set by SetFlagsStartClear.
                    Select Case _iResult
                        Case ClearDataResult.Success
                            Call SetEndClear()
                        Case ClearDataResult.ErrorDbIdems, ClearDataResult.ErrorClear
                            Call SetFlagsGetDbSource(True)
                    End Select
                End If
        End Select
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()
    End Sub
    ''' <summary>
    ''' Lets the user browse for a new source file. If the dialog is cancelled, the search row is
    ''' marked done and the previous source stays. If a file is chosen, it becomes m_DbSourceName
    ''' and is checked at once, but the text box, which SetRegValues later saves, is only updated
    ''' when the check succeeds.
    ''' </summary>
    Private Sub BtnDatasource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDatasource.Click
        Dim MyFilter As String, MyPath As String = CsFileFolder.GetDataPath
        Dim _Dlg As New OpenFileDialog()
        Dim _Result As System.Windows.Forms.DialogResult

        'Initial Path and filter
        If Me.ChpDatasource.Text <> "" Then
            ' The dialog opens in the folder of the current path. If the text box is empty, it
            ' opens in the data path.
            MyPath = IO.Path.GetDirectoryName(Me.ChpDatasource.Text)
        Else
            MyPath = CsFileFolder.GetDataPath
        End If
        MyFilter = "DataBase Files (*.accdb)|*.accdb|All files (*.*)|*.*"
        Call ItemsClear()
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        Call AddItem("Recherche une base de donnée sMatEntête pIns...", "En Cours", ImageList.Images("Ctrl_0"))
        _Dlg.InitialDirectory = MyPath
        _Dlg.Filter = MyFilter
        _Dlg.FilterIndex = 1
        ' RestoreDirectory puts the process's current directory back after the dialog closes, so
        ' browsing does not change relative paths.
        _Dlg.RestoreDirectory = True
        _Result = _Dlg.ShowDialog
        Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))
        If _Result = System.Windows.Forms.DialogResult.OK Then
            m_DbSourceName = _Dlg.FileName
            m_iResult = CtrlBaseSource()
            ' Two thirds of the bar after the check, against 50 in the Shown handler.
            ProgressBar.Value = 66
            ProgressBar.Refresh()
            If m_iResult <> ClearDataResult.Success Then
                Call SetFlagsGetDbSource(True)
                Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
            Else
                ChpDatasource.Text = m_DbSourceName
                Call SetFlagsClear(True)
                Call AddItem("Pressez Clear ou Annuler", "En Cours", ImageList.Images("Ctrl_0"))
            End If
        End If
        _Dlg = Nothing
    End Sub
    ''' <summary>
    ''' The bar follows the running row count. The guard keeps the value strictly below the Maximum
    ''' that StartClear set, so the final count is never written and the bar stops one short of
    ''' full. RowsAdd is not shown here.
    ''' </summary>
    Private Sub ClearObj_DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer) Handles ClearObj.DataRowAdd
        If RowsCount < ProgressBar.Maximum Then ProgressBar.Value = RowsCount
        ProgressBar.Refresh()
    End Sub
    ''' <summary>
    ''' Writes the step's totals into the current row, which is the row added just before the worker
    ''' call, and then empties the bar for the next step.
    ''' </summary>
    Private Sub ClearObj_EndClear(ByVal Sender As Object, ByVal e As ClearDataEndEventArgs) Handles ClearObj.EndClear
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        Call SetSubItem("NbItems", e.RowsCount.ToString)
        Call SetSubItem("NbAdd", e.RowsAdd.ToString)

        LvwStatus.Update()
        LvwStatus.Refresh()
    End Sub
    ''' <summary>
    ''' Scales the bar to the step's row count. For example, RowsCount 250 gives a range of 0 to
    ''' 250, so a DataRowAdd count of 125 shows half full. The counters start at 0, and DoEvents
    ''' repaints before the work begins.
    ''' </summary>
    Private Sub ClearObj_StartClear(ByVal RowsCount As Integer) Handles ClearObj.StartClear
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = RowsCount
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        Call SetSubItem("NbItems", "0")
        Call SetSubItem("NbAdd", "0")
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Public, so other code can run a clear without the buttons. With ShowMessage False, an
    ''' exception is reported only in the status row. The method returns Success unless something
    ''' inside the Try throws, in which case it returns ErrorClear.
    ''' </summary>
    Public Function Clear(ByVal ClearDatasColl As ClearDatasColl, ByVal ShowMessage As Boolean) As ClearDataResult

        Dim _ClearDatasItem As ClearDatasItem

        Clear = ClearDataResult.Success

        NbToUpdate = 0
        NbUpdated = 0

        m_ClearDatasColl = ClearDatasColl
        ' Copies the option ticks into the collection before dispatching, so the user's choices
        ' override the ClearFlag values the options were built from.
        Call SetOptionsClear()
        Try
            ' Created only once and reused, so a StopClear value set on it carries over to the
            ' next run, and Btn_Click resets that value when Clear follows a stop.
            If ClearObj Is Nothing Then ClearObj = New CsClearDatas()
            With ClearObj
                .OleDbSourceConnection = m_DbSourceConnectionOleDb
                .DbSourceName = m_DbSourceName
                .DbSourceVersion = m_DbSourceVersion
                .ClearAlls = m_ClearAlls

                ' Shows Stop and disables everything else for the duration of the run.
                Call SetFlagsStartClear(True)

                If Not m_ClearDatasColl Is Nothing Then
                    If m_ClearDatasColl.Count > 0 Then
                        For Each _ClearDatasItem In m_ClearDatasColl
                            If _ClearDatasItem.ClearFlag Then
                                ' Clear only leaves Success in the Catch block, which already ends
                                ' the loop. In practice this guard therefore skips the remaining
                                ' ticked groups once Stop is pressed.
                                If Clear = ClearDataResult.Success AndAlso Not m_StopClear Then
                                    ' A ClearName that has no Case below does nothing and adds no
                                    ' row.
                                    Select Case _ClearDatasItem.ClearName
                                        Case "sCom"
                                            gResultUpdatesCom = ClearsCom(ClearObj, ShowMessage)
                                        Case "sMat"
                                            gResultUpdatesMat = ClearsMat(ClearObj, ShowMessage)
                                        Case "pIns"
                                            gResultUpdatepIns = ClearpIns(ClearObj, ShowMessage)
                                        Case "mCsl"
                                            gResultUpdatemCsl = ClearmCsl(ClearObj, ShowMessage)
                                        Case "mRad"
                                            gResultUpdatemRad = ClearmRad(ClearObj, ShowMessage)
                                        Case "LyIsol"
                                            gResultUpdateLyIsol = ClearLyIsol(ClearObj, ShowMessage)
                                        Case "CadNorm"
                                            gResultUpdateCadNorm = ClearCadNorm(ClearObj, ShowMessage)
                                        Case "Prp"
                                            gResultUpdatePrp = ClearPrp(ClearObj, ShowMessage)
                                    End Select
                                End If
                            End If
                        Next
                    End If
                End If
            End With
        Catch ex As Exception
            ' The error is logged on whichever row was current when the exception surfaced, and
            ' Btn_Click then returns to source selection for ErrorClear.
            Clear = ClearDataResult.ErrorClear
            Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
            If ShowMessage Then Call MessageBox.Show(ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Runs the five sCom steps in a fixed order. Each step is skipped once m_StopClear is set, and
    ''' otherwise logs a row, calls the worker and lets SetClearDatasItem mark the outcome. The
    ''' function returns True only when all five stored results are Success. Otherwise it falls
    ''' through and returns the Boolean default, False. A skipped step keeps whatever value its
    ''' field already held. ShowMessage is not used by the clear steps.
    ''' </summary>
    Private Function ClearsCom(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj

            If Not m_StopClear Then
                Call AddItem("Initialisation des Clients", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsComClient = .ClearsComClient
                Call SetClearDatasItem(iResultClearsComClient)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Contacts", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsComContact = .ClearsComContact
                Call SetClearDatasItem(iResultClearsComContact)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Objets", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsComObjet = .ClearsComObjet
                Call SetClearDatasItem(iResultClearsComObjet)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Etiquettes", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsComEtiquette = .ClearsComEtiquette
                Call SetClearDatasItem(iResultClearsComEtiquette)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Catégories Etiquette", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsComEtiquette_Catégorie = .ClearsComEtiquette_Catégorie
                Call SetClearDatasItem(iResultClearsComEtiquette_Catégorie)
            End If
        End With

        ' Plain And evaluates every comparison, which is harmless because they have no side
        ' effects. For example, a single NotDataSource step is shown as "Terminé" but still makes
        ' the group False.
        If iResultClearsComClient = ClearDataResult.Success And _
            iResultClearsComContact = ClearDataResult.Success And _
            iResultClearsComObjet = ClearDataResult.Success And _
            iResultClearsComEtiquette = ClearDataResult.Success And _
            iResultClearsComEtiquette_Catégorie = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Clears the headers first, then the references, material, prefabrication and cutting lists.
    ''' UpdatesMat saves these in a different order, with the references last. The group is True
    ''' only when all five steps return Success.
    ''' </summary>
    Private Function ClearsMat(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj

            If Not m_StopClear Then
                Call AddItem("Initialisation des Entêtes", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsMatEntête = .ClearsMat_Entete
                Call SetClearDatasItem(iResultClearsMatEntête)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des listes Références", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsMatReference = .ClearsMat_Reference
                Call SetClearDatasItem(iResultClearsMatReference)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Listes Materiel", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsMatMateriel = .ClearsMat_Materiel
                Call SetClearDatasItem(iResultClearsMatMateriel)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Listes Préfabrication", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsMatPrefabrication = .ClearsMat_Prefabrication
                Call SetClearDatasItem(iResultClearsMatPrefabrication)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Listes Débitage", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearsMatDebitage = .ClearsMat_Debitage
                Call SetClearDatasItem(iResultClearsMatDebitage)
            End If
        End With

        If iResultClearsMatEntête = ClearDataResult.Success And _
            iResultClearsMatReference = ClearDataResult.Success And _
            iResultClearsMatMateriel = ClearDataResult.Success And _
            iResultClearsMatPrefabrication = ClearDataResult.Success And _
            iResultClearsMatDebitage = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the eight pIns steps, starting with the article references, with each list followed by
    ''' its options. The same stop test and row logging apply as in the other groups.
    ''' </summary>
    Private Function ClearpIns(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj

            If Not m_StopClear Then
                Call AddItem("Initialisation des Références d'Articles", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpInsArticle = .ClearpIns_Reference_Article
                Call SetClearDatasItem(iResultClearpInsArticle)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des listes Materiel", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpInsMateriel = .ClearpIns_Materiel
                Call SetClearDatasItem(iResultClearpInsMateriel)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Options Materiel", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpIns_Opt_Materiel = .ClearpIns_Opt_Materiel
                Call SetClearDatasItem(iResultClearpIns_Opt_Materiel)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des listes Type", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpInsType = .ClearpIns_Type
                Call SetClearDatasItem(iResultClearpInsType)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Options Type", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpIns_Opt_Type = .ClearpIns_Opt_Type
                Call SetClearDatasItem(iResultClearpIns_Opt_Type)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des listes Type Symbole", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpInsTypeSymbole = .ClearpIns_TypeSymbole
                Call SetClearDatasItem(iResultClearpInsTypeSymbole)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Options Type Symbole", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpIns_Opt_TypeSymbole = .ClearpIns_Opt_TypeSymbole
                Call SetClearDatasItem(iResultClearpIns_Opt_TypeSymbole)
            End If

            If Not m_StopClear Then
                Call AddItem("Initialisation des Options d'insertion de Symboles", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearpIns_Opt_ListInsert = .ClearpIns_Opt_ListInsert
                Call SetClearDatasItem(iResultClearpIns_Opt_ListInsert)
            End If
        End With

        If iResultClearpInsArticle = ClearDataResult.Success And _
            iResultClearpInsReference = ClearDataResult.Success And _
            iResultClearpInsMateriel = ClearDataResult.Success And _
            iResultClearpIns_Opt_Materiel = ClearDataResult.Success And _
            iResultClearpInsType = ClearDataResult.Success And _
            iResultClearpIns_Opt_Type = ClearDataResult.Success And _
            iResultClearpInsTypeSymbole = ClearDataResult.Success And _
            iResultClearpIns_Opt_TypeSymbole = ClearDataResult.Success And _
            iResultClearpIns_Opt_ListInsert = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' A single-step group, so its result alone decides the group flag.
    ''' </summary>
    Private Function ClearmCsl(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                Call AddItem("Initialisation des Côtes de Chauffage de Sol", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearmCsl_Cotes = .ClearmCsl_Cotes
                Call SetClearDatasItem(iResultClearmCsl_Cotes)
            End If
        End With

        If iResultClearmCsl_Cotes = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' A single-step group like mCsl, clearing the radiator entries.
    ''' </summary>
    Private Function ClearmRad(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                Call AddItem("Initialisation des Côtes de Chauffage Radiateurs", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearmRad_Cotes = .ClearmRad_Cotes
                Call SetClearDatasItem(iResultClearmRad_Cotes)
            End If
        End With

        If iResultClearmRad_Cotes = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Clears the group names and then the layer names. Both steps use the same label, so two
    ''' identical rows appear in the log.
    ''' </summary>
    Private Function ClearLyIsol(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                Call AddItem("Initialisation de l'isolation des Calques", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearLyIsol_GroupeName = .ClearLyIsol_GroupeName
                Call SetClearDatasItem(iResultClearLyIsol_GroupeName)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation de l'isolation des Calques", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearLyIsol_LayerName = .ClearLyIsol_LayersName
                Call SetClearDatasItem(iResultClearLyIsol_LayerName)
            End If
        End With

        If iResultClearLyIsol_GroupeName = ClearDataResult.Success And _
            iResultClearLyIsol_LayerName = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Clears the aliases, then the groups, then the group-to-alias links, and the group is True
    ''' only when all three return Success.
    ''' </summary>
    Private Function ClearCadNorm(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj

            If Not m_StopClear Then
                Call AddItem("Initialisation des listes des Alias de CadNorm", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearCadNorm_Alias = .ClearCadNorm_Alias()
                Call SetClearDatasItem(iResultClearCadNorm_Alias)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Groupes de CadNorm", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearCadNorm_Groupe = .ClearCadNorm_Groupe()
                Call SetClearDatasItem(iResultClearCadNorm_Groupe)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Groupes d'Alias de CadNorm", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearCadNorm_Groupe_Alias = .ClearCadNorm_Groupe_Alias()
                Call SetClearDatasItem(iResultClearCadNorm_Groupe_Alias)
            End If
        End With

        If iResultClearCadNorm_Alias = ClearDataResult.Success And _
            iResultClearCadNorm_Groupe = ClearDataResult.Success And _
            iResultClearCadNorm_Groupe_Alias = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Ten steps, run in the order listed, each stopping at the first raised m_StopClear. The group
    ''' flag requires all ten results to be Success.
    ''' </summary>
    Private Function ClearPrp(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj

            If Not m_StopClear Then
                Call AddItem("Initialisation des Calibrages", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_Calibrage = .ClearPrp_Calibrage()
                Call SetClearDatasItem(iResultClearPrp_Calibrage)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Elévations", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_Elevation = .ClearPrp_Elevation()
                Call SetClearDatasItem(iResultClearPrp_Elevation)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpe", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpe = .ClearPrp_EuTpe()
                Call SetClearDatasItem(iResultClearPrp_EuTpe)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpeManchon", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpeManchon = .ClearPrp_EuTpeManchon()
                Call SetClearDatasItem(iResultClearPrp_EuTpeManchon)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpeSilent", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpeSilent = .ClearPrp_EuTpeSilent()
                Call SetClearDatasItem(iResultClearPrp_EuTpeSilent)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpeSilentManchon", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpeSilentManchon = .ClearPrp_EuTpeSilentManchon()
                Call SetClearDatasItem(iResultClearPrp_EuTpeSilentManchon)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpeSilentUnion", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpeSilentUnion = .ClearPrp_EuTpeSilentUnion()
                Call SetClearDatasItem(iResultClearPrp_EuTpeSilentUnion)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés EuTpeUnion", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_EuTpeUnion = .ClearPrp_EuTpeUnion()
                Call SetClearDatasItem(iResultClearPrp_EuTpeUnion)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés ObjectsTypes", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_ObjectsTypes = .ClearPrp_ObjectsTypes()
                Call SetClearDatasItem(iResultClearPrp_ObjectsTypes)
            End If
            If Not m_StopClear Then
                Call AddItem("Initialisation des Propriétés ObjectType", "en cours", ImageList.Images("Ctrl_0"))
                iResultClearPrp_ObjectType = .ClearPrp_ObjectType()
                Call SetClearDatasItem(iResultClearPrp_ObjectType)
            End If
        End With

        If iResultClearPrp_Calibrage = ClearDataResult.Success And _
            iResultClearPrp_Elevation = ClearDataResult.Success And _
            iResultClearPrp_EuTpe = ClearDataResult.Success And _
            iResultClearPrp_EuTpeManchon = ClearDataResult.Success And _
            iResultClearPrp_EuTpeSilent = ClearDataResult.Success And _
            iResultClearPrp_EuTpeSilentManchon = ClearDataResult.Success And _
            iResultClearPrp_EuTpeSilentUnion = ClearDataResult.Success And _
            iResultClearPrp_EuTpeUnion = ClearDataResult.Success And _
            iResultClearPrp_ObjectsTypes = ClearDataResult.Success And _
            iResultClearPrp_ObjectType = ClearDataResult.Success Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Success and NotDataSource are both shown as done and counted in NbToUpdate. For example, a
    ''' full sCom run with all Success adds 5. Any other result is handed to
    ''' CsClearDatasShared.MsgClearDataResult before the row is marked as an error.
    ''' </summary>
    Private Sub SetClearDatasItem(ByVal iResultClear As ClearDataResult)
        Select Case iResultClear
            Case ClearDataResult.Success, ClearDataResult.NotDataSource
                Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))
                NbToUpdate += 1
            Case Else
                Call CsClearDatasShared.MsgClearDataResult(iResultClear)
                Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
        End Select
    End Sub
    ''' <summary>
    ''' Saves only the client, contact and object steps whose clear returned Success, each in its
    ''' own logged row. The result is the And of the three stored outcomes, so a save that was not
    ''' attempted contributes its earlier value, which is False on the first run.
    ''' </summary>
    Private Function UpdatesCom(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                If iResultClearsComClient = ClearDataResult.Success Then
                    Call AddItem("Enregistre les Clients", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesComClient = .UpdatesComClient(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesComClient)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsComContact = ClearDataResult.Success Then
                    Call AddItem("Enregistre les Contacts", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesComContact = .UpdatesComContact(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesComContact)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsComObjet = ClearDataResult.Success Then
                    Call AddItem("Enregistre les Objects", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesComObjet = .UpdatesComObjet(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesComObjet)
                End If
            End If
        End With

        Return iResultUpdatesComClient And _
                iResultUpdatesComContact And _
                iResultUpdatesComObjet
    End Function
    ''' <summary>
    ''' Saves the five sMat lists, each only when its clear succeeded, in this order: headers,
    ''' material, prefabrication, cutting, references. The result is True only when all five stored
    ''' save outcomes are True.
    ''' </summary>
    Private Function UpdatesMat(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                If iResultClearsMatEntête = ClearDataResult.Success Then
                    Call AddItem("Enregistre les Entêtes", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesMatEntête = .UpdatesMat_Entete(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesMatEntête)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsMatMateriel = ClearDataResult.Success Then
                    Call AddItem("Enregistre la Liste de Materiel", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesMatMateriel = .UpdatesMat_Materiel(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesMatMateriel)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsMatPrefabrication = ClearDataResult.Success Then
                    Call AddItem("Enregistre la Liste de Préfabrication", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesMatPrefabrication = .UpdatesMat_Prefabrication(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesMatPrefabrication)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsMatDebitage = ClearDataResult.Success Then
                    Call AddItem("Enregistre la Liste de débitage", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesMatDebitage = .UpdatesMat_Debitage(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesMatDebitage)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearsMatReference = ClearDataResult.Success Then
                    Call AddItem("Enregistre la Liste de Références", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatesMatReference = .UpdatesMat_Reference(ShowMessage)
                    Call SetUpdateItem(iResultUpdatesMatReference)
                End If
            End If
        End With

        Return iResultUpdatesMatEntête And _
                iResultUpdatesMatMateriel And _
                iResultUpdatesMatPrefabrication And _
                iResultUpdatesMatDebitage And _
                iResultUpdatesMatReference
    End Function
    ''' <summary>
    ''' Saves each pIns table whose clear returned Success, with the article references saved last.
    ''' The result is the And of all eight stored save outcomes.
    ''' </summary>
    Private Function UpdatepIns(ByVal ClearObj As CsClearDatas, ByVal ShowMessage As Boolean) As Boolean

        With ClearObj
            If Not m_StopClear Then
                If iResultClearpInsMateriel = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pInsMateriel", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepInsMateriel = .UpdatepIns_Materiel(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepInsMateriel)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpInsType = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pInsType", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepInsType = .UpdatepIns_Type(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepInsType)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpInsTypeSymbole = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pInsTypeSymbole", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepInsTypeSymbole = .UpdatepIns_TypeSymbole(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepInsTypeSymbole)
                End If
            End If

            If Not m_StopClear Then
                If iResultClearpIns_Opt_Materiel = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pIns_Opt_Materiel", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepIns_Opt_Materiel = .UpdatepIns_Opt_Materiel(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepIns_Opt_Materiel)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpIns_Opt_Type = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pIns_Opt_Type", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepIns_Opt_Type = .UpdatepIns_Opt_Type(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepIns_Opt_Type)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpIns_Opt_TypeSymbole = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pIns_Opt_TypeSymbole", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepIns_Opt_TypeSymbole = .UpdatepIns_Opt_TypeSymbole(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepIns_Opt_TypeSymbole)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpIns_Opt_ListInsert = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pIns_Opt_ListInsert", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepIns_Opt_ListInsert = .UpdatepIns_Opt_ListInsert(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepIns_Opt_ListInsert)
                End If
            End If
            If Not m_StopClear Then
                If iResultClearpInsArticle = ClearDataResult.Success Then
                    Call AddItem("Enregistre la table pIns_Reference_Article", "En Cours", ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatepIns_Reference_Article = .UpdatepIns_Reference_Article(ShowMessage)
                    Call SetUpdateItem(iResultUpdatepIns_Reference_Article)
                End If
            End If
        End With

        Return iResultUpdatepInsMateriel And _
                iResultUpdatepInsType And _
                iResultUpdatepInsTypeSymbole And _
                iResultUpdatepIns_Opt_Materiel And _
                iResultUpdatepIns_Opt_Type And _
                iResultUpdatepIns_Opt_TypeSymbole And _
                iResultUpdatepIns_Opt_ListInsert And _
                iResultUpdatepIns_Reference_Article

    End Function
    ''' <summary>
    ''' Marks the current row as saved or as an error. NbUpdated is incremented either way, so it
    ''' counts attempts rather than successes.
    ''' </summary>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)
        If iResultUpdate Then
            Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_Datasaved"))
        Else
            Call SetSubItem("Status", "Erreur", ImageList.Images("Ctrl_2"))
        End If
        NbUpdated += 1
    End Sub
    ''' <summary>
    ''' Empties only the status log. The option list and the stored results are left untouched.
    ''' </summary>
    Public Sub ItemsClear()

        LvwStatus.Items.Clear()
    End Sub
    ''' <summary>
    ''' Adds one status row and makes it current. The row becomes m_Item, the one that later SetItem
    ''' and SetSubItem calls edit.
    ''' </summary>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As System.Drawing.Bitmap) As UltraListViewItem
        Dim IntCount As Integer

        IntCount = LvwStatus.Items.Count

        ' ReDim takes an upper bound, so the array gets one more slot than there are sub item
        ' columns. For example, 3 columns give 4 sub items.
        ReDim m_SubItemArray(LvwStatus.SubItemColumns.Count) ' dimension du tableau des colonnes en fonction du nombre de colonnes 
        For intLoopCounter As Integer = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(intLoopCounter) = New UltraListViewSubItem
        Next

        ' Index 0 is the slot that SetItem also writes.
        m_SubItemArray(0).Value = SubItemString

        m_Item = New UltraListViewItem(ItemString, m_SubItemArray)
        m_Item.Tag = ""
        ' attache l'image enregistrée dans la collection d'images de classe au 
        ' nouvel Item 
        m_Item.Appearance.Image = Image
        LvwStatus.Items.Add(m_Item)

        ' Selects and activates the new row so the list shows it. DoEvents then repaints it, and
        ' also lets a Stop click be processed.
        SynchroniseItem()
        Application.DoEvents()
        AddItem = m_Item
    End Function
    ''' <summary>
    ''' Assumes that the list has at least one row. It is only called right after AddItem adds one.
    ''' </summary>
    Private Sub SynchroniseItem()

        ' Activation de l'élément ajouté 
        Dim oListViewItem As UltraListViewItem
        oListViewItem = LvwStatus.Items(LvwStatus.Items.Count - 1)
        CType(LvwStatus, Infragistics.Win.ISelectionManager).SelectItem(oListViewItem, True)
        oListViewItem.Activate()
    End Sub
    ' ces routines fournissent des méthodes de mise à jour des propriétés de l'ajout 
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As System.Drawing.Bitmap)
        With m_Item
            If Not m_Item Is Nothing Then
                ' sets item property values 
                .Value = ItemString
                .Appearance.Image = Image
                ' sets subitem value to subitemstring paramter 
                .SubItems.Item(0).Value = SubItemString
            End If
        End With
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Key must name an existing sub item column. This file uses "Status", "NbItems" and "NbAdd".
    ''' The image replaces the row's icon at the same time.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String, ByVal Image As System.Drawing.Bitmap)
        With m_Item
            If Not m_Item Is Nothing Then
                .Appearance.Image = Image
                .SubItems.Item(Key).Value = SubItemString
            End If
        End With
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Text-only overload, used for the row counters so that the row's icon is kept.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String)
        With m_Item
            If Not m_Item Is Nothing Then
                .SubItems.Item(Key).Value = SubItemString
            End If
        End With
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' With True, the form waits for a new source: the source field and browse button are enabled,
    ''' Clear is visible but disabled, Stop is hidden, Ok is disabled and Cancel is enabled.
    ''' </summary>
    Private Sub SetFlagsGetDbSource(ByVal Flag As Boolean)
        ChpDatasource.Enabled = Flag
        BtnDatasource.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnClearDatas.Visible = Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag
        BtnClearDatas.Enabled = Not Flag
        BtnStop.Enabled = Not Flag
    End Sub
    ''' <summary>
    ''' With True, the form is ready to run: the source controls, Ok, Cancel and Clear are all
    ''' enabled, and Stop is hidden.
    ''' </summary>
    Private Sub SetFlagsClear(ByVal Flag As Boolean)
        ChpDatasource.Enabled = Flag
        BtnDatasource.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnClearDatas.Visible = Flag

        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag
        BtnClearDatas.Enabled = Flag
        BtnStop.Enabled = Not Flag

    End Sub
    ''' <summary>
    ''' With True, this is the running layout: only Stop is visible and enabled. InitOptions also
    ''' uses it to lock the form until the source check has finished.
    ''' </summary>
    Private Sub SetFlagsStartClear(ByVal Flag As Boolean)
        ChpDatasource.Enabled = Not Flag
        BtnDatasource.Enabled = Not Flag

        BtnStop.Visible = Flag
        BtnClearDatas.Visible = Not Flag

        BtnOk.Enabled = Not Flag  ' Inverse
        BtnAnnuler.Enabled = Not Flag  ' Inverse
        BtnClearDatas.Enabled = Not Flag  ' Inverse
        BtnStop.Enabled = Flag
    End Sub
    ''' <summary>
    ''' After a successful run, Ok is the only enabled button left. The source controls stay
    ''' disabled from SetFlagsStartClear, so the run cannot be repeated in this session.
    ''' </summary>
    Public Sub SetEndClear()

        BtnStop.Visible = False
        BtnClearDatas.Enabled = False
        BtnOk.Enabled = True
        BtnAnnuler.Enabled = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Builds the default list of nine groups, with only sCom and sMat ticked, and replaces
    ''' m_ClearDatasColl with it. It must run before the form is shown for these entries to appear
    ''' as options.
    ''' </summary>
    Public Sub InitNewClearDatasColl()
        ' A new item is created before each Add so that the collection never holds the same
        ' instance twice. Key is what SetOptionsClear uses to find each entry again.
        Dim _ClearDatasItem As New ClearDatasItem
        Dim _ClearDatasColl As New ClearDatasColl

        _ClearDatasItem.Key = "sCom"
        _ClearDatasItem.ClearName = "sCom"
        _ClearDatasItem.ClearDésignation = "Initialisation des Clients"
        _ClearDatasItem.ClearFlag = True
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation des Clients"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "sMat"
        _ClearDatasItem.ClearName = "sMat"
        _ClearDatasItem.ClearDésignation = "Initialisation des Sorties Materiel"
        _ClearDatasItem.ClearFlag = True
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation des Sorties Materiel"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "pIns"
        _ClearDatasItem.ClearName = "pIns"
        _ClearDatasItem.ClearDésignation = "Initialisation de la Gestion de Symbole"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation de la Gestion de Symbole"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "mCsl"
        _ClearDatasItem.ClearName = "mCsl"
        _ClearDatasItem.ClearDésignation = "Initialisation des Côtes du Chauffage de Sol"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation les Côtes du Chauffage de Sol"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "mRad"
        _ClearDatasItem.ClearName = "mRad"
        _ClearDatasItem.ClearDésignation = "Initialisation des Côtes du Chauffage Radiateur"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation des Côtes du Chauffage Radiateur"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "LyIsol"
        _ClearDatasItem.ClearName = "LyIsol"
        _ClearDatasItem.ClearDésignation = "Initialisation de la Gestion des isolations de Calques"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation de la Gestion des isolations de Calques"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "cLay"
        _ClearDatasItem.ClearName = "cLay"
        _ClearDatasItem.ClearDésignation = "Initialisation de la Gestion des Calques"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation de la Gestion des Calques"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "CadNorm"
        _ClearDatasItem.ClearName = "CadNorm"
        _ClearDatasItem.ClearDésignation = "Initialisation de CadNorm"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation de CadNorm"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        _ClearDatasItem = New ClearDatasItem
        _ClearDatasItem.Key = "Prp"
        _ClearDatasItem.ClearName = "Prp"
        _ClearDatasItem.ClearDésignation = "Initialisation des Propriétés d'objets"
        _ClearDatasItem.ClearFlag = False
        _ClearDatasItem.MsgTitle = "Clear les données SELREVEL"
        _ClearDatasItem.MsgItem = "Initialisation des Propriétés d'objets"
        _ClearDatasItem.MsgSubItem = ""
        _ClearDatasColl.Add(_ClearDatasItem)

        m_ClearDatasColl = _ClearDatasColl
    End Sub
    ''' <summary>
    ''' Clears the previous connection and version, then opens a new connection to m_DbSourceName.
    ''' When the connection reports an invalid database, it returns NotDataSource at once and leaves
    ''' its row "En Cours" for the caller to mark. Otherwise it marks the row done, reads the
    ''' version into m_DbSourceVersion and logs that version as a finished row.
    ''' </summary>
    Private Function CtrlOleDbSource() As ClearDataResult

        Dim _iResult As ClearDataResult = ClearDataResult.Success

        m_DbSourceConnectionOleDb = Nothing
        m_DbSourceVersion = String.Empty

        Call AddItem("Contrôle la Base Source...", "En Cours", ImageList.Images("Ctrl_0"))

        m_DbSourceConnectionOleDb = New CsDatasOleDbConnection(m_DbSourceName, False, True)

        If m_DbSourceConnectionOleDb.DataBaseIsValid = False Then
            CtrlOleDbSource = ClearDataResult.NotDataSource
            Exit Function
        End If

        Call SetSubItem("Status", "Terminé", ImageList.Images("Ctrl_1"))

        m_DbSourceVersion = m_DbSourceConnectionOleDb.VersionDataBase
        Call AddItem("DbSource version : " & m_DbSourceVersion, "Terminé", ImageList.Images("Ctrl_1"))

        CtrlOleDbSource = _iResult
    End Function
    ''' <summary>
    ''' Creates one checkable row per collection entry, with ClearDésignation as its text, ClearFlag
    ''' as its initial tick, and the entry itself in Tag for SetOptionsClear. A missing or empty
    ''' collection leaves the list empty.
    ''' </summary>
    Private Sub InitOptions()
        Dim _LstOptionItem As UltraListViewItem
        Dim _ClearDatasItem As ClearDatasItem

        LwOption.Items.Clear()
        ' Locks every control except Stop until the source check in the Shown handler sets the
        ' final layout.
        Call SetFlagsStartClear(True)
        If Not m_ClearDatasColl Is Nothing Then
            If m_ClearDatasColl.Count > 0 Then
                For Each _ClearDatasItem In m_ClearDatasColl
                    With LwOption
                        _LstOptionItem = New UltraListViewItem() With {.Value = _ClearDatasItem.ClearDésignation, .Tag = _ClearDatasItem}
                        If _ClearDatasItem.ClearFlag Then
                            _LstOptionItem.CheckState = CheckState.Checked
                        Else
                            _LstOptionItem.CheckState = CheckState.Unchecked
                        End If
                        .Items.Add(_LstOptionItem)
                    End With
                Next
            End If
        End If
    End Sub
    Private Sub SetOptionsClear()
        Dim _LstOptionItem As UltraListViewItem
        Dim _ClearDatasItem As ClearDatasItem

        ' Writes each row's tick back to the collection entry that has the same Key as the entry
        ' stored in its Tag. The lookup goes through m_ClearDatasColl, so it finds the entry in
        ' whichever collection Clear has just assigned.
        For Each _LstOptionItem In LwOption.Items
            _ClearDatasItem = _LstOptionItem.Tag
            m_ClearDatasColl.Key(_ClearDatasItem.Key).ClearFlag = (_LstOptionItem.CheckState = CheckState.Checked)
        Next
        If Not m_ClearDatasColl Is Nothing Then
            If m_ClearDatasColl.Count > 0 Then
                For Each _ClearDatasItem In m_ClearDatasColl
                    If _ClearDatasItem.ClearFlag Then
                    Else
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a row toggles its tick, so users do not have to hit the checkbox itself.
    ''' </summary>
    Private Sub LwOption_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles LwOption.ItemDoubleClick
        If e.Item.CheckState = CheckState.Checked Then
            e.Item.CheckState = CheckState.Unchecked
        Else
            e.Item.CheckState = CheckState.Checked
        End If
    End Sub
End Class
