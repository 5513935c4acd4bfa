' Sets up the PDF publication dialog. It loads the folder-type and filter-key lists, takes the
' server and NAS root paths from the registry or from network defaults, and builds three paths
' from a chosen drawing: the source PDF path, its short display form and the NAS publication path.
' Form_Shown runs InitList, SetValues and SetEnabled in that order, and only then sets
' m_FormLoaded, which the selection and validation handlers check before recomputing. Most
' handlers call GetValues, which copies the text boxes into the shared m_ fields, then
' SetSubStringValues, which ends in SetPdfFileNameToPrint. Option Compare Text makes every = and
' <> between strings in this file ignore case.
Option Compare Text
Imports MelviBex
Imports CalriBexInfragisticsShared
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Partial Public Class CFDlgPlotPdf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tab control is disabled and messages are pumped so that the disabled state is painted
    ''' before the loading steps run on the UI thread. m_FormLoaded is set last, so handlers raised
    ''' while the controls are filled do nothing.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        TabMain.Enabled = False
        Application.DoEvents()

        With StatusBar
            .Panels("BindingLed").Appearance.BackColor = Color.Red
            .Panels("Status").Text = "Initalise les listes..."
            .Panels("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        ' InitList returns False after showing its own error, but SetEnabled below sets BtnOk
        ' again from path accessibility alone.
        BtnOk.Enabled = InitList()
        With StatusBar
            .Panels("BindingLed").Appearance.BackColor = Color.Red
            .Panels("Status").Text = "Initalise les valeurs..."
            .Panels("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        ' False takes the root paths from the registry, with the defaults as fallback, rather than
        ' from the network defaults.
        SetValues(False)
        With StatusBar
            .Panels("BindingLed").Appearance.BackColor = Color.Red
            .Panels("Status").Text = ""
            .Panels("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        SetEnabled()
        TabMain.Enabled = True
        m_FormLoaded = True
    End Sub

    ' Activation des boutons de validations
    Private Sub SetEnabled()
        TabMain.Enabled = False
        ' The operator And, unlike AndAlso, makes both FolderIsAccessible calls run even when the
        ' first returns False. The two save buttons are always disabled here, whatever the path
        ' state.
        m_PathsIsValid = FolderIsAccessible(ChpRootPathServer) And FolderIsAccessible(ChpRootPathNas)
        BtnOk.Enabled = m_PathsIsValid
        BtnTest.Enabled = m_PathsIsValid
        GrpFilesTest.Enabled = m_PathsIsValid
        GrpFiles.Enabled = m_PathsIsValid
        BtnSaveFolderTypes.Enabled = False
        BtnSaveFilterKeyTypes.Enabled = False

        With StatusBar
            If m_PathsIsValid Then
                .Panels("BindingLed").Appearance.BackColor = Color.Green
                .Panels("Status").Text = "Les dossiers sont accessibles..."
            Else
                .Panels("BindingLed").Appearance.BackColor = Color.Red
                .Panels("Status").Text = "Les dossiers ne sont pas accessibles"
            End If
            .Panels("ProgressBar").ProgressBarInfo.Value = 0
            .Refresh()
        End With
        TabMain.Enabled = True
    End Sub

    ' Recherche les dossiers de travail
    Private Sub SetValues(ByVal DefaultValues As Boolean)
        ' Recherche les dossiers serveurs et Nas
        If DefaultValues Then
            ' The server root is resolved here first because the test-drawing search below builds
            ' its folder from it. It is resolved again further down, together with the NAS root.
            m_RootPathServerClient = CsNetwortUltil.GetNetWorkServerRoot(True)
        Else
            m_RootPathServerClient = CsRegistre.GetRegSZ(RegRootKey.HKLM, "PCTPUBLISHPDF", "RootPathServerClient",
                                 m_RootPathServerClient_Default, False)
        End If
        ' Recherche Le Dwg de test
        If m_FulldwgFileName = String.Empty Then
            ' This block runs only when no drawing has been chosen yet. If the test folder or the
            ' file is missing, m_FulldwgFileName stays empty and SetSubStringValues then composes
            ' nothing.
            m_DwgFileName = "Type Test Publication.dwg"
            m_RootPathServerTest = Path.Combine(m_RootPathServerClient, "BELRIRIX\Chassis Test")
            If Directory.Exists(m_RootPathServerTest) Then
                Dim TestFileName As String
                TestFileName = Path.Combine(m_RootPathServerTest, m_DwgFileName)
                If File.Exists(TestFileName) Then
                    m_FulldwgFileName = TestFileName
                    m_DwgFileName = Path.GetFileName(m_FulldwgFileName)
                End If
            End If
        End If
        ' Recherche les noms compuetrs, les Ips et les dossiers Racines serveurs et Nas par defaut
        m_IpNasClient = CsNetwortUltil.GetIpNasClient_Default()
        ' The machine names and IPs come from the network defaults on every call, whatever
        ' DefaultValues is. SubsRootPaths later uses these text boxes to swap each name for its
        ' IP.
        m_IpServerClient = CsNetwortUltil.GetIpServerClient_Default()
        m_RootNasClient = CsNetwortUltil.GetNetWorkNasRoot(False)
        m_RootServerClient = CsNetwortUltil.GetNetWorkServerRoot(False)
        ' Affecte les valeurs
        ChpRootNasClient.Text = m_RootNasClient
        ChpIpNasClient.Text = m_IpNasClient
        ChpRootServerClient.Text = m_RootServerClient
        ChpIpServerClient.Text = m_IpServerClient
        ' True takes both roots from the network defaults. False reads the registry values and
        ' falls back to the m_..._Default fields.
        If DefaultValues Then
            m_RootPathNasClient = CsNetwortUltil.GetNetWorkNasRoot(True)
            m_RootPathServerClient = CsNetwortUltil.GetNetWorkServerRoot(True)
        Else
            m_RootPathNasClient = CsRegistre.GetRegSZ(RegRootKey.HKLM, "PCTPUBLISHPDF", "RootPathNasClient",
                                 m_RootPathNasClient_Default, False)
            m_RootPathServerClient = CsRegistre.GetRegSZ(RegRootKey.HKLM, "PCTPUBLISHPDF", "RootPathServerClient",
                                 m_RootPathServerClient_Default, False)
        End If
        ' Both roots go through AddDirSep, as m_PathDrawing does, because SetPdfFileNameToPrint
        ' removes the server root from the drawing folder by plain text matching. The two strings
        ' must therefore have the same form.
        m_RootPathServerClient = CsFileFolder.AddDirSep(m_RootPathServerClient)
        m_RootPathNasClient = CsFileFolder.AddDirSep(m_RootPathNasClient)
        ChpRootPathNas.Text = m_RootPathNasClient
        ChpRootPathServer.Text = m_RootPathServerClient
        ChpPathSupport.Text = m_DirBrirorenSupport
        ' Affecte les valeurs composées
        SetSubStringValues()
        ' The return values are not used here. SetEnabled repeats these calls and uses their
        ' results to set the buttons.
        FolderIsAccessible(ChpRootPathNas)
        FolderIsAccessible(ChpRootPathServer)
    End Sub

    ' Calcule les valeurs composées
    Private Sub SetSubStringValues()
        ' With no drawing set, m_PathToPrintPdf holds only the folder-type value. When a drawing
        ' is known, SetPdfFileNameToPrint below replaces it with the full NAS path.
        m_PathToPrintPdf = CsFileFolder.AddDirSep(CbSubDirEq.Value.ToString())
        ' When no drawing is set, none of the drawing or PDF fields and text boxes change and they
        ' keep their earlier values.
        If m_FulldwgFileName <> String.Empty Then
            m_PathDrawing = CsFileFolder.AddDirSep(Path.GetDirectoryName(m_FulldwgFileName))
            ' The replace ignores case, and it removes every ".dwg" in the name. For example,
            ' "Plan.DWG" gives "Plan.pdf".
            m_PdfFileName = Microsoft.VisualBasic.Strings.Replace(m_DwgFileName, ".dwg", "", 1, -1, CompareMethod.Text) & ".pdf"
            m_FulldwgFileName = Path.Combine(m_PathDrawing, m_DwgFileName)
            ' The source PDF is looked for in a "PDF" subfolder beside the drawing. For example,
            ' "\\srv\d\BELRIRIX\A.dwg" gives "\\srv\d\BELRIRIX\PDF\A.pdf".
            m_FullPdfFileName = Path.Combine(m_PathDrawing, "PDF", m_PdfFileName)
            Dim RootServerClient As String = ChpRootServerClient.Text

            Dim RootNasClient As String = ChpRootNasClient.Text

            Dim IpServerClient As String = ChpIpServerClient.Text

            Dim IpNasClient As String = ChpIpNasClient.Text

            ChpDwgFileName.Text = m_FulldwgFileName
            ' Tag keeps the full path, while Text below shows the shortened form.
            ChpDwgFullFileName.Tag = m_FulldwgFileName
            ' Shows the path relative to the server root. For example, root "\\srv\d\" and drawing
            ' "\\srv\d\BELRIRIX\A.dwg" show "..\BELRIRIX\A.dwg". The second Replace collapses the
            ' doubled separator left when the root has no trailing one.
            ChpDwgFullFileName.Text = m_FulldwgFileName.Replace(m_RootPathServerClient, "..\").Replace("..\\", "..\")
            ChpPlotFileName.Text = m_PdfFileName
            FileIsAccessible(ChpDwgFullFileName)

            ' Same pattern for the PDF. The example above shows "..\BELRIRIX\PDF\A.pdf".
            ChpPdfFullFileName.Tag = m_FullPdfFileName
            ChpPdfFullFileName.Text = m_FullPdfFileName.Replace(m_RootPathServerClient, "..\").Replace("..\\", "..\")
            FileIsAccessible(ChpPdfFullFileName)
            ' Calcule le chemain sur du fichier pdf pour la publication
            SetPdfFileNameToPrint()
        End If
    End Sub

    Private Sub ChpPlotFileName_AfterExitEditMode(ByVal sender As Object, ByVal e As EventArgs) Handles ChpPlotFileName.AfterExitEditMode
        ' Editing the plot name rebuilds only the NAS target path, and only once loading is
        ' finished.
        If m_FormLoaded Then
            SetPdfFileNameToPrint()
        End If
    End Sub

    ' Calcule le chemain sur du fichier pdf pour la publication
    Private Sub SetPdfFileNameToPrint()
        ' Removes the server root, ignoring case, to get the drawing folder relative to it. For
        ' example, "\\srv\d\BELRIRIX\" with root "\\srv\d\" gives "BELRIRIX\". If the drawing lies
        ' outside the root, nothing is removed, and Path.Combine restarts at a rooted argument, so
        ' the NAS root is then dropped.
        Dim PathEquipement As String = Microsoft.VisualBasic.Strings.Replace(m_PathDrawing, m_RootPathServerClient, "", 1, -1, CompareMethod.Text)
        Dim PlotFileName As String
        ' An empty plot name falls back to the drawing name without ".dwg", so the target always
        ' has a name.
        If ChpPlotFileName.Text = String.Empty Then
            PlotFileName = Microsoft.VisualBasic.Strings.Replace(m_DwgFileName, ".dwg", "", 1, -1, CompareMethod.Text) & ".pdf"
        Else
            PlotFileName = ChpPlotFileName.Text
        End If
        ' EndsWith ignores Option Compare Text, so the case is ignored explicitly: "A.PDF" stays.
        If Not PlotFileName.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase) Then
            PlotFileName &= ".pdf"
        End If
        ' This requires a selected folder type. For example, NAS root "\\nas\p\", relative folder
        ' "BELRIRIX\" and type "PDF" give "\\nas\p\BELRIRIX\PDF\A.pdf".
        m_PathToPrintPdf = Path.Combine(m_RootPathNasClient, PathEquipement, CbSubDirEq.SelectedItem.DataValue.ToString(), PlotFileName)
        ChpFullNasPdfName.Text = m_PathToPrintPdf
        ' BtnTest creates the folder taken from this copy of the target path.
        m_PrintDocumentName = m_PathToPrintPdf
    End Sub

    Private Function InitList() As Boolean
        Dim fileName As String
        Dim pathDatas As String
        Try
            ' If any step throws, the handler shows the message and the function ends without a
            ' Return, so VB returns False. If the folder types fail to load, the filter-key list
            ' is not loaded either.
            pathDatas = CsFileAndFolder.GetPathDatas(True)
            fileName = CsFileAndFolder.GetFileNameData(TypePlotList.FilterKeyTypes)
            ChpPathDatas.Text = pathDatas
            ' Charge la liste
            m_FolderTypesDataTable = m_FolderTypes.ReadXmlPlotFolderTypes()

            BdsFolderTypes.DataSource = m_FolderTypesDataTable
            GridFolderTypes.DataSource = Me.BdsFolderTypes
            ' This must come after the table is read, because the combo is filled from
            ' m_FolderTypesDataTable.
            SetListFolderTypes()
            ' Charge la liste
            m_FilterKeyTypesDataTable = m_FilterKeyTypes.ReadXmlPlotFilterKeyTypes()
            BdsFilterKeyTypes.DataSource = m_FilterKeyTypesDataTable
            GridFilterKeyTypes.DataSource = Me.BdsFilterKeyTypes
            Return True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation des listes !." & vbCrLf & ex.Message,
                            "InitList", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub CbSubDirEq_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbSubDirEq.SelectionChanged
        ' SelectedIndex -1 means nothing is selected, and SetPdfFileNameToPrint reads
        ' SelectedItem. m_FormLoaded keeps the changes made while SetListFolderTypes fills the
        ' combo from firing this.
        If m_FormLoaded And CbSubDirEq.SelectedIndex <> -1 Then
            SetPdfFileNameToPrint()
        End If
    End Sub

    Private Sub SetListFolderTypes()
        With CbSubDirEq
            Dim DrItem As DataRow
            ' Each row adds an item whose data value is PlotFolderType and whose display text is
            ' the description.
            .Items.Clear()
            For Each DrItem In m_FolderTypesDataTable.Rows
                .Items.Add(DrItem("PlotFolderType"), CType(DrItem("PlotFolderTypeDescription"), String))
            Next
            ' Recupere la dernière sélection
            .SelectedIndex = m_IndexListOfEq
            ' Si lance via le menu contextuel
            If m_PathEquipement <> String.Empty Then
                ' A folder type that matches m_PathEquipement overrides the restored index. The
                ' loop does not stop at a match, so among duplicates the last one wins. The match
                ' ignores case because of Option Compare Text.
                For i As Integer = 0 To CbSubDirEq.Items.Count - 1
                    Dim item As Infragistics.Win.ValueListItem = CbSubDirEq.Items(i)
                    If item.DataValue.ToString() = m_PathEquipement Then
                        .SelectedIndex = i
                    End If
                Next
            End If
        End With
    End Sub

    Private Sub GetValues()
        ' GetValues needs a selected folder type. m_PathToPrintPdf gets only its value here, until
        ' SetSubStringValues rebuilds the full path.
        m_IndexListOfEq = CbSubDirEq.SelectedIndex
        m_PathToPrintPdf = CbSubDirEq.SelectedItem.DataValue.ToString()
        m_PdfFileName = ChpPlotFileName.Text
        ' The normalised text is written back to the boxes before being copied, so the fields and
        ' the visible text stay the same.
        ChpRootPathNas.Text = CsFileFolder.AddDirSep(ChpRootPathNas.Text)
        ChpRootPathServer.Text = CsFileFolder.AddDirSep(ChpRootPathServer.Text)
        m_RootPathNasClient = ChpRootPathNas.Text
        m_RootPathServerClient = ChpRootPathServer.Text
    End Sub

    Private Sub SubsRootPaths()
        Dim RootServerClient As String = ChpRootServerClient.Text
        Dim RootNasClient As String = ChpRootNasClient.Text
        Dim IpServerClient As String = ChpIpServerClient.Text
        Dim IpNasClient As String = ChpIpNasClient.Text
        ' An empty name is skipped because String.Replace throws on an empty oldValue.
        ' String.Replace matches case exactly, since Option Compare Text does not affect it. For
        ' example, root "\\SRV\d\" with name "SRV" and IP text "X" gives "\\X\d\".
        If RootServerClient <> String.Empty Then m_RootPathServerClient = m_RootPathServerClient.Replace(RootServerClient, IpServerClient)
        If RootNasClient <> String.Empty Then m_RootPathNasClient = m_RootPathNasClient.Replace(RootNasClient, IpNasClient)
        ' Only the text boxes pass through AddDirSep here. The m_ fields keep the replaced value
        ' as it is.
        ChpRootPathNas.Text = CsFileFolder.AddDirSep(m_RootPathNasClient)
        ChpRootPathServer.Text = CsFileFolder.AddDirSep(m_RootPathServerClient)
    End Sub

    Private Sub SetRegValues()
        ' Each root is stored only if its folder exists now, and each check is independent. An
        ' unreachable path leaves the value stored earlier in place.
        If Directory.Exists(m_RootPathServerClient) Then
            CsRegistre.SetRegSZ(RegRootKey.HKLM, "PCTPUBLISHPDF", "RootPathServerClient", m_RootPathServerClient, False)
        End If
        If Directory.Exists(m_RootPathNasClient) Then
            CsRegistre.SetRegSZ(RegRootKey.HKLM, "PCTPUBLISHPDF", "RootPathNasClient", m_RootPathNasClient, False)
        End If
    End Sub

    Private Sub SetListEquipement()
        ' Same matching as in SetListFolderTypes: the comparison ignores case and the last
        ' matching item is selected.
        If m_PathEquipement <> String.Empty Then
            For i As Integer = 0 To CbSubDirEq.Items.Count - 1
                Dim item As Infragistics.Win.ValueListItem = CbSubDirEq.Items(i)
                If item.DataValue.ToString() = m_PathEquipement Then
                    CbSubDirEq.SelectedIndex = i
                End If
            Next
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        ' SetRegValues stores the m_ root fields as they stand before GetValues copies the text
        ' boxes into them.
        SetRegValues()
        GetValues()
        Me.Close()
    End Sub

    Private Sub BtnDirClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCiblePathData.Click, BtnSourcePathDrawings.Click
        ' One handler serves both buttons and picks its case by control Name. The folder dialog
        ' starts from the current root, or from the application path if the name matches neither
        ' case.
        Dim CurrentButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        Dim ActionOk As Boolean
        Dim Startup As String = CsFileFolder.GetAppPath()
        Dim ButtonTitle As String = ""
        Dim CurrentDir As String = String.Empty
        Select Case CurrentButton.Name
            Case "BtnSourcePathDrawings"
                ButtonTitle = "Recherche le Dossier source des dessins"
                Startup = m_RootPathServerClient
                ChpRootPathServer.Select()
            Case "BtnCiblePathData"
                ButtonTitle = "Recherche le dossiers cible des datas"
                Startup = m_RootPathNasClient
                ChpRootPathNas.Select()
        End Select
        CurrentDir = CsFileFolder.FindPath(ActionOk, ButtonTitle, Startup)
        ' The text box is updated and the paths are rebuilt only when ActionOk is False after
        ' FindPath. SetEnabled runs in either case.
        If Not ActionOk Then
            Select Case CurrentButton.Name
                Case "BtnSourcePathDrawings"
                    ChpRootPathServer.Text = CurrentDir
                Case "BtnCiblePathData"
                    ChpRootPathNas.Text = CurrentDir
            End Select
            ' Affecte les chemins des dessins
            GetValues()
            ' Compose les chemins
            SetSubStringValues()
        End If
        SetEnabled()
    End Sub

    Private Sub BtnFindDwgFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFindDwgFile.Click
        Dim CurrentButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        Dim dial As New OpenFileDialog()

        dial.Filter =
            "dwg files (*.dwg)|*.dwg|All files (*.*)|*.*"
        With dial
            .FilterIndex = 1
            .RestoreDirectory = True

            If dial.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_FulldwgFileName = .FileName
                m_DwgFileName = Path.GetFileName(m_FulldwgFileName)
                ' Unlike the Strings.Replace calls elsewhere in this file, String.Replace matches
                ' case exactly, so "A.DWG" is left unchanged here.
                ChpPlotFileName.Text = m_DwgFileName.Replace(".dwg", ".pdf")
                ' Affecte les chemins des dessins
                GetValues()
                ' Compose les chemins
                SetSubStringValues()
            End If
        End With
    End Sub

    Private Sub BtnAppliquer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAppliquer.Click
        ' Switches to the first tab and pumps messages so that it is shown before the paths are
        ' rebuilt and the roots are stored.
        TabMain.Tabs(0).Selected = True
        Application.DoEvents()
        ' Affecte les chemins des dessins
        GetValues()
        ' Compose les chemins
        SetSubStringValues()
        SetRegValues()
    End Sub

    Private Sub BtnApplyValues_Click(sender As Object, e As EventArgs) Handles BtnApplyValues.Click
        TabMain.Tabs(0).Selected = True
        Application.DoEvents()
        ' Works on the m_ root fields, not the text boxes, so unvalidated edits in the root boxes
        ' are not included before names are swapped for IPs.
        SubsRootPaths()
        ' Compose les chemins
        SetSubStringValues()
        SetEnabled()
        ' The roots are stored after SetEnabled has checked them, and again only the roots whose
        ' folders exist.
        SetRegValues()
    End Sub

    Private Sub BtnDefaultValues_Click(sender As Object, e As EventArgs) Handles BtnDefaultValues.Click
        ' Affecte les valeurs par défaut
        SetValues(True)
        ' Compose les chemins
        SetSubStringValues()
        SetEnabled()
    End Sub

    Private Sub BtnCheckSource_Click(sender As Object, e As EventArgs) Handles BtnCheckSource.Click
        ' Rereads the registry roots and replaces any unsaved edits in the root boxes.
        SetValues(False)
        SetEnabled()
    End Sub

    Private Sub BtnCheckCible_Click(sender As Object, e As EventArgs) Handles BtnCheckCible.Click
        ' Same action as the source check: both roots are reread, not only the target one.
        SetValues(False)
        SetEnabled()
    End Sub

    Private Sub BtnTest_Click(sender As Object, e As EventArgs) Handles BtnTest.Click
        ' The target folder comes from m_PrintDocumentName, which SetPdfFileNameToPrint keeps
        ' equal to m_PathToPrintPdf.
        Dim DirPdfFileName As String = Path.GetDirectoryName(m_PrintDocumentName)
        Dim ActionOk As Boolean

        Try
            ' If the folder cannot be created, the error is shown and the copy below is still
            ' tried.
            If Not Directory.Exists(DirPdfFileName) Then
                Directory.CreateDirectory(DirPdfFileName)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message,
                            "CreateDirectory", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            If File.Exists(m_FullPdfFileName) Then
                ' True overwrites an existing PDF at the NAS target.
                File.Copy(m_FullPdfFileName, m_PathToPrintPdf, True)
            End If
            ActionOk = (MessageBox.Show("la publication c'est terminé avec succès..." _
                                        + vbNewLine + vbNewLine +
                                        "Voulez-vous ouvrir le dossier de publication ?.",
                            "Publier", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes)
            If ActionOk Then
                ' The folder is wrapped in quotes so that a path with spaces reaches Explorer as
                ' one argument.
                System.Diagnostics.Process.Start("explorer.exe", """" & DirPdfFileName & """")
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message,
                        "Copy File", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ChpSourcePathDrawings_Validated(sender As Object, e As EventArgs) Handles ChpRootPathServer.Validated
        ' Leaving the server root box rebuilds all paths from the edited text, but only after
        ' loading is finished.
        If m_FormLoaded Then
            ' Affecte les chemins des dessins
            GetValues()
            ' Compose les chemins
            SetSubStringValues()
        End If
    End Sub

    Private Sub ChpCiblePathData_Validated(sender As Object, e As EventArgs) Handles ChpRootPathNas.Validated
        ' Same as the server root box, for the NAS root.
        If m_FormLoaded Then
            ' Affecte les chemins des dessins
            GetValues()
            ' Compose les chemins
            SetSubStringValues()
        End If
    End Sub

    Private Sub GridFilterKeyTypes_Error(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.ErrorEventArgs) Handles GridFilterKeyTypes.Error, GridFolderTypes.Error
        ' One handler serves both grids. Data errors are written to the console, cancelled to
        ' suppress the grid's default dialog, and then reported in this form's own message box.
        If e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Data Then
            Console.WriteLine("Data Error: Error text = " & e.DataErrorInfo.ErrorText)

            If Not e.DataErrorInfo.Exception Is Nothing Then
                Console.WriteLine("Data Error: Exception type = " & _
                    e.DataErrorInfo.Exception.GetType.Name)
            Else
                Console.WriteLine("Data Error: No Exception.")
            End If

            If Not e.DataErrorInfo.Cell Is Nothing Then
                Console.WriteLine("DataError: Cell's column key = " & _
                    e.DataErrorInfo.Cell.Column.Key)
            Else
                Console.WriteLine("DataError: No cell.")
            End If

            If Not e.DataErrorInfo.Row Is Nothing Then
                Console.WriteLine("DataError: Index of the row involved = " & _
                    e.DataErrorInfo.Row.Index)
            Else
                Console.WriteLine("DataError: No row.")
            End If

            Select Case e.DataErrorInfo.Source
                Case DataErrorSource.CellUpdate
                    If e.DataErrorInfo.InvalidValue Is Nothing Then
                        Console.WriteLine("Cell updating.")
                    Else
                        Console.WriteLine("Cell updating with invalid value of " & _
                            e.DataErrorInfo.InvalidValue.ToString)
                    End If
                Case DataErrorSource.RowAdd
                    Console.WriteLine("Row adding.")
                Case DataErrorSource.RowDelete
                    Console.WriteLine("Row deleting.")
                Case DataErrorSource.RowUpdate
                    Console.WriteLine("Row updating.")
                Case DataErrorSource.Unknown
                    Console.WriteLine("Unknown.")
            End Select

            'Set the Cancel property to True to prevent any further error 
            'notifications, including the default error dialog.
            e.Cancel = True

            MessageBox.Show(Me, "Entrez une valeur valide pour cette cellule !." + _
                    vbCrLf + vbCrLf + "Détail Erreur Data : " + _
                    e.ErrorText, "Entrée non valide", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf e.ErrorType = Infragistics.Win.UltraWinGrid.ErrorType.Mask Then
            Console.WriteLine("Mask Error: Invalid text = " & _
                e.MaskErrorInfo.InvalidText)
            Console.WriteLine("Mask Error: Character position = " & _
                e.MaskErrorInfo.StartPos)

            'Set the CancelBeep property to True to prevent the beep that 
            'indicates a masked text box edit error.
            e.MaskErrorInfo.CancelBeep = True

        Else
            'Set the Cancel property to True to prevent any further error 
            'notifications, including the default error dialog.
            e.Cancel = True

            Console.WriteLine("Unknown error occured with the error message of: " + e.ErrorText)
        End If
    End Sub

    Private Sub GridFilterKeyTypes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridFilterKeyTypes.InitializeLayout
        ' Only the filter-key grid is handled here. Its band setup runs first, in
        ' GridFilterKeyTypesBand_0, and then the caption, scrolling and fit settings follow. An
        ' exception stops the rest, so the layout may be only partly applied.
        With e.Layout.Bands(0)
            Try
                GridFilterKeyTypesBand_0(e.Layout.Bands(0))
                GridFilterKeyTypes.Text = "Liste des Clés / Filtres des dossiers de destination"
                ' Visibilité
                e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True

                ' Comportements
                e.Layout.ScrollStyle = ScrollStyle.Immediate
                e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem
                e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
                e.Layout.ViewStyle = ViewStyle.SingleBand
                ' Couleur 
                With e.Layout.CaptionAppearance
                    .BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
                    .BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
                    .BackGradientStyle = GradientStyle.Vertical
                End With
                ' The shared grid appearance is applied last, after the caption colours set above.
                CsApparence.SetGridAppearance(e.Layout, 0, False)
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'initialisation du Grid" + vbCrLf + ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End With
    End Sub

End Class
