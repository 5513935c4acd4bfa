' A dialog that checks symbol article references and insertion options in an OLE DB database and
' can then save corrections, showing each step as a row in the LvwStatus list. On Shown it
' restores its size from the registry and opens the source through CsPinsertOleDbServer. BtnCtrl
' creates a CsCtrlReference on that connection and runs Controle, which calls CtrlInsReference
' and, after a Yes answer, UpdateInsReference. Events from CsCtrlReference drive the progress bar
' and counters. m_StopCtrl is checked between phases, and most helpers write to the last added row
' held in m_Item, so AddItem must come before SetSubItem or SetItem.
Option Compare Text

Imports MelviBex

Public Class CFCtrlReference

#Region " Declarations"
    Private m_iResult As CtrlDataResult
    ''' <summary>
    ''' Set by BtnStop and copied into ObjCtrlReference.StopCtrl. Each control and update phase
    ''' checks it before starting, and the row-progress handler checks it too.
    ''' </summary>
    Private m_StopCtrl As Boolean
    ''' <summary>
    ''' Passed to CtrlInsReferenceArticle. The property setter and the checkbox handler keep it
    ''' equal to OptMajDésignation.Checked in both directions.
    ''' </summary>
    Private m_UpdateDésignation As Boolean
    ''' <summary>
    ''' Most recently added status row. SetItem and both SetSubItem overloads write to this row
    ''' only, so status text always lands on the newest row.
    ''' </summary>
    Private m_Item As Infragistics.Win.UltraWinListView.UltraListViewItem
    Private m_SubItemArray() As Infragistics.Win.UltraWinListView.UltraListViewSubItem
    ''' <summary>
    ''' Created on the first BtnCtrl click and reused on later clicks. Its DataRowCtrl, StartCtrl,
    ''' EndCtrl and Status events are handled below.
    ''' </summary>
    Private WithEvents ObjCtrlReference As CsCtrlReference

    ''' <summary>
    ''' True only when both control phases returned Success. Only then is the save question asked.
    ''' </summary>
    Private gResultUpdateInsReferenceArticle As Boolean
    ''' <summary>
    ''' The two control results stay set across clicks. UpdateInsReference reads them to decide
    ''' which saves run, including when it is reached from BtnUpdateDatas.
    ''' </summary>
    Private iResultCtrlInsReferenceArticle As CtrlDataResult
    Private iResultCtrlInsOptInsert As CtrlDataResult

    Private iResultUpdateInsReferenceArticle As Boolean
    Private iResultUpdateInsOptInsert As Boolean

    ''' <summary>
    ''' NbToUpdate counts control phases that ended in Success or NotDataSource. NbUpdated counts
    ''' save phases attempted. Together they set the progress bar during saving.
    ''' </summary>
    Private NbToUpdate As Integer
    Private NbUpdated As Integer

    ''' <summary>
    ''' Decides whether SetEndCtrl offers BtnCtrl (data saved) or BtnUpdateDatas (save not done or
    ''' failed).
    ''' </summary>
    Private DatasUpdated As Boolean
    ''' <summary>
    ''' False until the first BtnCtrl run ends. From then on, each BtnCtrl click resets the stop
    ''' flags and clears the list.
    ''' </summary>
    Private FirstControle As Boolean

    ''' <summary>
    ''' Opened in ContrOleDbSource. Its DataOleDbConnection is handed to CsCtrlReference.
    ''' </summary>
    Private ObjPinsertOleDbServer As CsPinsertOleDbServer
#End Region

#Region " Properties"
    Public Property UpdateDésignation() As Boolean
        Get
            UpdateDésignation = m_UpdateDésignation
        End Get
        Set(ByVal Value As Boolean)
            m_UpdateDésignation = Value
            OptMajDésignation.Checked = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a row here redirects all later SetSubItem and SetItem calls to that row.
    ''' </summary>
    Public Property Item() As Infragistics.Win.UltraWinListView.UltraListViewItem
        Get
            Item = m_Item
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinListView.UltraListViewItem)
            m_Item = Value
        End Set
    End Property
#End Region

#Region " Dialog Fenetre, Message"
    ''' <summary>
    ''' Saves the size under the HKEY_CURRENT_USER key SSCTRLREFERENCE. Only BtnOk calls this, so
    ''' closing with Annuler does not keep a resized window.
    ''' </summary>
    Private Sub SetRegValues()
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCTRLREFERENCE", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCTRLREFERENCE", "Width", Me.Width, False)
    End Sub

    ''' <summary>
    ''' Passes 300 as the fallback for both height and width.
    ''' </summary>
    Private Sub GetRegValues()
        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCTRLREFERENCE", "Height", 300, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSCTRLREFERENCE", "Width", 300, False)
    End Sub

    Private Sub CFdlgCtrl_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        GetRegValues()
        ItemsClear()
        LvwStatus.Enabled = True
        Tab.Tabs(0).Selected = True
        LblStatus.Text = ""
        ' BtnCtrl, BtnUpdateDatas and BtnStop share one position. The Set*Flags methods decide
        ' which of them is visible.
        BtnCtrl.Location = BtnStop.Location
        BtnUpdateDatas.Location = BtnStop.Location
        LvwStatus.SubItemColumns.Item("Status").Width = 75
        ' The main column takes the remaining width. For example, a form 600 wide with sub-columns
        ' of 75, 60 and 60 gives 600 - 75 - 60 - 60 - 35 = 370.
        LvwStatus.MainColumn.Width = Me.Width - LvwStatus.SubItemColumns.Item("Status").Width - LvwStatus.SubItemColumns.Item("NbItems").Width - LvwStatus.SubItemColumns.Item("NbDelete").Width - 35
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        ' This text is only displayed. ContrOleDbSource builds its server object without reading
        ' it.
        ChpDatasource.Text = CsFileFolder.AddDirSep(CsFileFolder.GetDataPath) & "SELREVEL.accdb"


        m_iResult = ContrOleDbSource()
        ProgressBar.Value = 50
        ProgressBar.Refresh()

        ' On failure, SetFlagsGetDbSource(True) leaves only Annuler usable, and Erreur is written
        ' onto the "Contrôle la Base Source" row added by ContrOleDbSource.
        If m_iResult <> CtrlDataResult.Success Then
            SetFlagsGetDbSource(True)
            SetSubItem("Status", "Erreur", ImageList.Images.Item(2))
        Else
            SetFlagsCtrl(True)
            AddItem("Pressez Contrôle ou Annuler", "En Cours", ImageList.Images.Item(0))
        End If
        ProgressBar.Value = 100
        ProgressBar.Refresh()
    End Sub

    ''' <summary>
    ''' One handler serves all five buttons and dispatches on the button name. The progress bar is
    ''' reset to a grey 0..100 before and after each action.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnStop.Click, BtnCtrl.Click, BtnUpdateDatas.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()

        ' Names are compared case-insensitively because of Option Compare Text.
        Select Case Btn.Name
            Case "BtnOk"
                SetRegValues()
                Me.Close()
            Case "BtnAnnuler"
                Me.Close()
            Case "BtnStop"
                ' Only raises flags. A running control sees them because its handlers call
                ' DoEvents, which lets this click be processed in the middle of the run.
                m_StopCtrl = True
                If ObjCtrlReference IsNot Nothing Then
                    ObjCtrlReference.StopCtrl = True
                End If
            Case "BtnCtrl"

                Tab.Tabs(0).Selected = True

                ' On the first run the waiting row is marked Terminé and the list is kept. On
                ' later runs the stop flags are cleared and the list is emptied before starting.
                If FirstControle = True Then
                    m_StopCtrl = False
                    If ObjCtrlReference IsNot Nothing Then
                        ObjCtrlReference.StopCtrl = False
                    End If
                    ItemsClear()
                Else
                    SetSubItem("Status", "Terminé", ImageList.Images.Item(1))
                    If m_StopCtrl Then
                        m_StopCtrl = False
                        If ObjCtrlReference IsNot Nothing Then
                            ObjCtrlReference.StopCtrl = False
                        End If
                        ItemsClear()
                    End If
                End If

                System.Windows.Forms.Application.DoEvents()

                If ObjCtrlReference Is Nothing Then
                    AddItem("Chargement les Datas...", "En cours", ImageList.Images.Item(0))
                    ObjCtrlReference = New CsCtrlReference(ObjPinsertOleDbServer.DataOleDbConnection, False)
                    SetSubItem("Status", "Terminé", ImageList.Images.Item(1))
                End If

                ' If the database is invalid, nothing runs and only an error row is added.
                If ObjCtrlReference.DataBaseIsValid Then
                    AddItem("Contrôle...", "", ImageList.Images.Item(5))
                    Dim RetCtrl As CtrlDataResult = Controle(True)

                    ' After a stop the buttons return to the source-selection state, with BtnCtrl
                    ' re-enabled so the control can be started again.
                    If m_StopCtrl Then
                        SetSubItem("Status", "Terminé", ImageList.Images.Item(1))
                        AddItem("Contrôle Stoppé", "", ImageList.Images.Item(7))
                        SetFlagsGetDbSource(True)
                        BtnCtrl.Enabled = True
                    Else
                        AddItem("Contrôle Terminé", "", ImageList.Images.Item("Ctrl_Info"))
                        ' Controle returns Success even when a phase reports an error, because
                        ' only an exception yields ErrorControle. So SetEndCtrl runs on any run
                        ' that neither threw nor was stopped.
                        If RetCtrl = CtrlDataResult.Success Then
                            SetEndCtrl()
                        End If
                    End If
                Else
                    AddItem("Erreur Datas...", "Erreur", ImageList.Images.Item(7))
                End If
                FirstControle = True


            ' Saves again using the control results kept from the last Controle. Phases whose
            ' control did not succeed are skipped.
            Case "BtnUpdateDatas"
                ItemsClear()
                DatasUpdated = UpdateInsReference(True)
                SetEndCtrl()
        End Select

        ProgressBar.Minimum = 0
        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)
        ProgressBar.Refresh()


    End Sub

    ''' <summary>
    ''' Appends with no separator, so callers supply their own line breaks.
    ''' </summary>
    Public Sub SetLabelMessage(ByVal Value As String)
        LblDeleted.Text &= Value
        LblDeleted.Refresh()
    End Sub

#End Region

#Region " Ctrl Events"
    Private Sub ObjCtrlReference_DataRowCtrl(ByVal RowsCount As Integer, ByVal RowsDeleted As Integer, ByVal RefDeleted As String) Handles ObjCtrlReference.DataRowCtrl
        If (Not m_StopCtrl) Then
            ' The bar is only moved while RowsCount is below the Maximum set in StartCtrl. With
            ' Maximum 200, a RowsCount of 200 leaves the bar where it was.
            If (RowsCount < ProgressBar.Maximum) Then
                ProgressBar.Value = RowsCount
            End If
        Else
            ProgressBar.Value = 0
        End If

        ' Counters on the current row are only refreshed when a reference was removed. EndCtrl
        ' writes the final totals.
        If RefDeleted <> String.Empty Then
            LblDeleted.Text &= RefDeleted & vbCrLf
            SetSubItem("NbItems", RowsCount.ToString)
            SetSubItem("NbDelete", RowsDeleted.ToString)
            LvwStatus.Refresh()
        End If

        ProgressBar.Refresh()
    End Sub

    Private Sub ObjCtrlReference_EndCtrl(ByVal Sender As Object, ByVal e As CtrlDataEndEventArgs) Handles ObjCtrlReference.EndCtrl
        ProgressBar.Value = 0
        ProgressBar.Refresh()
        SetSubItem("NbItems", e.RowsCount.ToString)
        SetSubItem("NbDelete", e.RowsDeleted.ToString)
        LvwStatus.Refresh()
    End Sub

    ''' <summary>
    ''' Raised at the start of a control pass. It sizes the bar to that pass's row count and zeroes
    ''' the row's counters.
    ''' </summary>
    Private Sub ObjCtrlReference_StartCtrl(ByVal RowsCount As Integer) Handles ObjCtrlReference.StartCtrl
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = RowsCount
        ProgressBar.Value = 0
        ProgressBar.Refresh()

        SetSubItem("NbItems", "0")
        SetSubItem("NbDelete", "0")
        LvwStatus.Refresh()
    End Sub

    ''' <summary>
    ''' DoEvents here keeps the window responsive and lets a BtnStop click be handled during the
    ''' control.
    ''' </summary>
    Private Sub ObjCtrlReference_Status(ByVal CurrentSymbole As String) Handles ObjCtrlReference.Status
        LblStatus.Text = CurrentSymbole
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

#Region " Controles"
    Private Sub OptMajDésignation_AfterCheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptMajDésignation.AfterCheckStateChanged
        m_UpdateDésignation = OptMajDésignation.Checked
    End Sub

    Private Function Controle(ByVal ShowMessage As Boolean) As CtrlDataResult
        Dim iResultCtrlBdd As CtrlDataResult = CtrlDataResult.Success

        NbToUpdate = 0
        NbUpdated = 0
        LblDeleted.Text = String.Empty

        Try
            ' This local points to the same instance as the field.
            Dim ObjCtrlReference As CsCtrlReference = Me.ObjCtrlReference
            SetFlagsStartCtrl(True)

            gResultUpdateInsReferenceArticle = CtrlInsReference(ObjCtrlReference, ShowMessage)
            ' After the control, the bar is reused for saving: orange, with range 0..NbToUpdate.
            ' If both phases pass and the user answers Yes, it ends at 2 of 2. If the user answers
            ' No, it stays at 0.
            With ProgressBar
                .Value = 0
                .Maximum = NbToUpdate
                .FillAppearance.BackColor = Color.FromArgb(255, 128, 0)


                If gResultUpdateInsReferenceArticle Then
                    If MessageBox.Show("Voulez-vous sauvegarder les Data ?.", "Update Data", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        DatasUpdated = UpdateInsReference(ShowMessage)
                    End If
                End If
                .Value = NbUpdated
            End With

        Catch ex As Exception
            ' Any exception in the control or the save is turned into ErrorControle, an Erreur
            ' status and restored Ctrl buttons.
            iResultCtrlBdd = CtrlDataResult.ErrorControle
            SetSubItem("Status", "Erreur", ImageList.Images.Item(2))
            SetFlagsCtrl(True)
        End Try

        Return iResultCtrlBdd
    End Function

    ''' <summary>
    ''' Runs the article-reference check, then the insertion-option check, each only if no stop is
    ''' pending. It returns True only when both stored results are Success and otherwise falls
    ''' through to False. A skipped phase keeps its result from an earlier run.
    ''' </summary>
    Private Function CtrlInsReference(ByVal ObjCtrlReference As CsCtrlReference, ByVal ShowMessage As Boolean) As Boolean
        With ObjCtrlReference
            If m_StopCtrl = False Then
                AddItem("Contrôle les Références d'Articles de Symbole", "en cours", ImageList.Images.Item(0))
                SetLabelMessage(vbCrLf & "*** Références d'Articles ***" & vbCrLf & vbCrLf)
                iResultCtrlInsReferenceArticle = .CtrlInsReferenceArticle(m_UpdateDésignation)
                SetCtrlItem(iResultCtrlInsReferenceArticle)
            End If

            If m_StopCtrl = False Then
                AddItem("Contrôle les Options d'insertion de Symbole", "en cours", ImageList.Images.Item(0))
                SetLabelMessage(vbCrLf & "*** Options d'insertion ***" & vbCrLf & vbCrLf)
                iResultCtrlInsOptInsert = .CtrlInsOptInsert
                SetCtrlItem(iResultCtrlInsOptInsert)
            End If

        End With
        If iResultCtrlInsReferenceArticle = CtrlDataResult.Success And iResultCtrlInsOptInsert = CtrlDataResult.Success Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' NotDataSource counts as completed, just like Success, so it also raises NbToUpdate. Every
    ''' other result shows Erreur.
    ''' </summary>
    Private Sub SetCtrlItem(ByVal iResultCtrl As CtrlDataResult)
        Select Case iResultCtrl
            Case CtrlDataResult.Success, CtrlDataResult.NotDataSource
                SetSubItem("Status", "Terminé", ImageList.Images.Item(1))
                NbToUpdate += 1

            Case Else
                SetSubItem("Status", "Erreur", ImageList.Images.Item(2))

        End Select
    End Sub

    ''' <summary>
    ''' Saves insertion options first, then article references. Each save runs only if its own
    ''' control succeeded and no stop is pending. The return value combines both save results, so a
    ''' skipped save keeps its earlier value (False before any save).
    ''' </summary>
    Private Function UpdateInsReference(ByVal ShowMessage As Boolean) As Boolean
        Dim ObjCtrlReference As CsCtrlReference = Me.ObjCtrlReference

        With ObjCtrlReference
            If m_StopCtrl = False Then
                If iResultCtrlInsOptInsert = CtrlDataResult.Success Then
                    AddItem("Enregistre les Options d'insertion de Symbole", "En Cours", ImageList.Images.Item(6))
                    iResultUpdateInsOptInsert = .UpdateInsOptInsert(ShowMessage)
                    SetUpdateItem(iResultUpdateInsOptInsert)
                End If
            End If

            If m_StopCtrl = False Then
                If iResultCtrlInsReferenceArticle = CtrlDataResult.Success Then
                    AddItem("Enregistre les Références d'Articles de Symbole", "En Cours", ImageList.Images.Item(6))
                    iResultUpdateInsReferenceArticle = .UpdateInsReferenceArticle(ShowMessage)
                    SetUpdateItem(iResultUpdateInsReferenceArticle)
                End If
            End If
        End With

        Return iResultUpdateInsReferenceArticle And iResultUpdateInsOptInsert
    End Function

    ''' <summary>
    ''' NbUpdated rises on failure as well, so the bar still reaches its end when a save fails.
    ''' </summary>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)
        If iResultUpdate = True Then
            SetSubItem("Status", "Terminé", ImageList.Images.Item(9))
        Else
            SetSubItem("Status", "Erreur", ImageList.Images.Item(2))
        End If
        NbUpdated += 1
    End Sub
#End Region

#Region " ListView Items"
    ''' <summary>
    ''' m_Item is not reset here, so SetSubItem before the next AddItem writes to a row that is no
    ''' longer listed.
    ''' </summary>
    Public Sub ItemsClear()
        LvwStatus.Items.Clear()
    End Sub

    ''' <summary>
    ''' ReDim gives an upper bound of the column count, so the array holds one extra element. For
    ''' example, 3 sub-item columns give 4 elements. Only element 0 receives SubItemString. The new
    ''' row becomes m_Item and is returned.
    ''' </summary>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap) As Infragistics.Win.UltraWinListView.UltraListViewItem
        Dim Num As Integer = LvwStatus.Items.Count()

        ReDim m_SubItemArray(LvwStatus.SubItemColumns.Count)

        For i As Integer = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(i) = New Infragistics.Win.UltraWinListView.UltraListViewSubItem()
        Next i
        m_SubItemArray(0).Value = SubItemString

        m_Item = New Infragistics.Win.UltraWinListView.UltraListViewItem(ItemString, m_SubItemArray)
        m_Item.Tag = ""
        m_Item.Appearance.Image = Image
        LvwStatus.Items.Add(m_Item)
        System.Windows.Forms.Application.DoEvents()
        Return m_Item
    End Function

    ''' <summary>
    ''' Replaces the text, icon and first sub-item of the current row. It does nothing without a row
    ''' but still pumps messages.
    ''' </summary>
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item
                .Value = ItemString
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With
        End If

        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Key is a sub-item column key such as Status, NbItems or NbDelete. The image replaces the
    ''' whole row's icon.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String, ByVal Image As Bitmap)
        If m_Item IsNot Nothing Then
            With m_Item
                .Appearance.Image = Image
                .SubItems(Key).Value = SubItemString
            End With
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Changes only the text and keeps the row's icon, which suits counter updates.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String)
        If m_Item IsNot Nothing Then
            With m_Item
                .SubItems(Key).Value = SubItemString
            End With
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

#Region " ContainerControls Flags"
    ''' <summary>
    ''' Called with True when the source check fails or a control is stopped. Ctrl is then visible
    ''' but disabled, Stop is hidden, and OK is disabled.
    ''' </summary>
    Private Sub SetFlagsGetDbSource(ByVal Flag As Boolean)
        ChpDatasource.Enabled = Flag
        BtnStop.Visible = Not (Flag)
        BtnCtrl.Visible = Flag
        BtnOk.Enabled = Not (Flag)
        BtnAnnuler.Enabled = Flag

        BtnCtrl.Enabled = Not (Flag)
        BtnStop.Enabled = Not (Flag)
    End Sub

    ''' <summary>
    ''' With True: Ctrl, OK and Annuler are usable, and Stop and Update are hidden. Used once the
    ''' source is valid or after a control error.
    ''' </summary>
    Private Sub SetFlagsCtrl(ByVal Flag As Boolean)

        ChpDatasource.Enabled = Flag
        BtnStop.Visible = Not (Flag)
        BtnUpdateDatas.Visible = Not (Flag)
        BtnCtrl.Visible = Flag
        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag

        BtnCtrl.Enabled = Flag
        BtnStop.Enabled = Not (Flag)
        BtnUpdateDatas.Enabled = Not (Flag)
    End Sub

    ''' <summary>
    ''' With True, only BtnStop is visible and enabled. BtnCtrl therefore cannot be clicked again
    ''' while a control is running.
    ''' </summary>
    Private Sub SetFlagsStartCtrl(ByVal Flag As Boolean)

        ChpDatasource.Enabled = Not (Flag)

        BtnStop.Visible = Flag
        BtnStop.Enabled = Flag
        BtnCtrl.Visible = Not Flag
        BtnCtrl.Enabled = Not Flag
        BtnUpdateDatas.Visible = Not (Flag)
        BtnUpdateDatas.Enabled = Not (Flag)

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Not Flag
    End Sub

    ''' <summary>
    ''' OK is always enabled and Annuler disabled. If data was saved, BtnCtrl is offered for a new
    ''' run; otherwise BtnUpdateDatas is offered to retry the save.
    ''' </summary>
    Public Sub SetEndCtrl()
        BtnOk.Enabled = True
        BtnAnnuler.Enabled = False
        BtnStop.Visible = False
        BtnCtrl.Visible = DatasUpdated
        BtnCtrl.Enabled = DatasUpdated
        BtnUpdateDatas.Visible = Not (DatasUpdated)
        BtnUpdateDatas.Enabled = Not (DatasUpdated)
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

#Region " Verif DbSource"
    ''' <summary>
    ''' Adds the check row and opens the server. When the database is valid it marks that row
    ''' Terminé and adds a row with the database version. Otherwise the caller marks the row Erreur.
    ''' </summary>
    Private Function ContrOleDbSource() As CtrlDataResult

        Dim iResult As CtrlDataResult = CtrlDataResult.Success

        AddItem("Contrôle la Base Source...", "En Cours", ImageList.Images.Item(0))

        ' Returns NotDataSource when this object is Nothing or its database is not valid. Otherwise it returns Success.
        ObjPinsertOleDbServer = New CsPinsertOleDbServer(False, True)

        If ObjPinsertOleDbServer Is Nothing Then
            Return CtrlDataResult.NotDataSource
        End If

        If ObjPinsertOleDbServer.DataBaseIsValid Then
            SetSubItem("Status", "Terminé", ImageList.Images.Item(1))
            AddItem("DbSource version : " & ObjPinsertOleDbServer.VersionDataBase, "Terminé", ImageList.Images.Item(1))
        Else
            iResult = CtrlDataResult.NotDataSource
        End If

        Return iResult
    End Function
#End Region

End Class
