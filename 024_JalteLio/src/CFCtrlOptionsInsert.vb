' Drives a dialog that checks article references against the files in a chosen folder. The user
' first searches either the library path or FolderPath, and the files found are kept in m_Files.
' Only when files are found does the start button replace the search button at the same spot.
' Starting then asks CsCtrlOptionsInsert to check the references, and its Counter, UpdateDatas,
' DatasError and EndFilesFind events feed the progress bar, the status label and the DataUpdated
' flag. TblReference must be set before starting, because its row count sizes the progress bar.
Option Compare Text

Imports Infragistics.Win
Imports TelreNex
Imports MelviBex

Public Class CFCtrlOptionsInsert
    '---- Local Variables ----

    'Application Folders
    Private m_AppPath As String
    Private m_BiblioPath As String

    'Working Folder
    Private m_FolderPath As String
    ''' <summary>
    ''' True means the search folder is the library path rather than m_FolderPath; it is kept in
    ''' step with OptDirBiblio so the caller can read the choice back through FolderPathBiblio.
    ''' </summary>
    Private m_FolderPathBiblio As Boolean
    ''' <summary>
    ''' Set only by the BtnRecFiles branch; the start step reads its Length, which is why BtnStart
    ''' is shown only after a search has found at least one file.
    ''' </summary>
    Private m_Files() As String

    'Dialog Result
    Private m_Result As CtrlOptionsInsertResult
    Private m_ExError As Exception

    ''' <summary>
    ''' Does the actual checking; it is declared WithEvents so that the handlers below can report
    ''' its progress and data updates.
    ''' </summary>
    Public WithEvents ObjCtrl As New CsCtrlOptionsInsert

    '---- Inputs ----
    Private m_TblOptListInsert As DsPinsert.pIns_Opt_ListInsertDataTable 'Options Pour la réintégration d'une liste créée
    Private m_TblReference As DsPinsert.pIns_Reference_ArticleDataTable 'Table de Références d'articles
    ''' <summary>
    ''' Becomes True the first time ObjCtrl raises UpdateDatas and is not reset in this form, so it
    ''' tells the caller whether data changed during the session.
    ''' </summary>
    Private m_DataUpdated As Boolean

    Public Property FolderPath() As String
        Get
            Return m_FolderPath
        End Get
        Set(value As String)
            m_FolderPath = value
        End Set
    End Property

    Public Property FolderPathBiblio() As Boolean
        Get
            Return m_FolderPathBiblio
        End Get
        Set(value As Boolean)
            m_FolderPathBiblio = value
        End Set
    End Property
    Public Property TblReference() As DsPinsert.pIns_Reference_ArticleDataTable
        Get
            Return m_TblReference
        End Get
        Set(value As DsPinsert.pIns_Reference_ArticleDataTable)
            m_TblReference = value
        End Set
    End Property
    Public Property TblOptListInsert() As DsPinsert.pIns_Opt_ListInsertDataTable
        Get
            Return m_TblOptListInsert
        End Get
        Set(value As DsPinsert.pIns_Opt_ListInsertDataTable)
            m_TblOptListInsert = value
        End Set
    End Property

    Public ReadOnly Property DataUpdated() As Boolean
        Get
            Return m_DataUpdated
        End Get
    End Property
    Public Property OptionsInsertResult() As CtrlOptionsInsertResult
        Get
            Return m_Result
        End Get
        Set(value As CtrlOptionsInsertResult)
            m_Result = value
        End Set
    End Property

    Private Sub CFCtrlOptionsInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Access Folder
        m_AppPath = CsFileFolder.GetAppPath
        m_BiblioPath = CsFileFolder.GetBiblioPath

    End Sub

    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Both buttons get one location and width and only one is visible at a time, so together
        ' they act as a single button that switches from search to start.
        Dim ButtonsLoc As Drawing.Point = New Drawing.Point(114, 170)

        'Button Start contrôle
        With BtnStart
            .Visible = False
            .Width = 386
            .Location = ButtonsLoc

        End With

        'Buttons Recherche de fichiers
        With BtnRecFiles
            .Visible = True
            .Width = 386
            .Location = ButtonsLoc
        End With

        'Chemin des fichiers à importer
        If m_FolderPathBiblio Then
            ' Setting Checked can raise OptDirBiblio_CheckedChanged, which writes the same path
            ' into ChpDirRecherche, so the text ends up the same either way.
            OptDirBiblio.Checked = True
            ChpDirRecherche.Text = CsFileFolder.GetBiblioPath
        Else
            OptDirBiblio.Checked = False
            ChpDirRecherche.Text = m_FolderPath
        End If

        'ProgressBar
        ProgressBar.Value = 0
        ProgressBar.Refresh()

    End Sub

    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRecFiles.Click, BtnStart.Click, BtnAnnuler.Click, BtnOk.Click
        ' Option Compare Text makes these name matches case-insensitive; the cancel and OK buttons
        ' take no action in this handler.
        Select Case CType(sender, Misc.UltraButton).Name
            Case "BtnAnnuler", "BtnOk"

            Case "BtnStart"
                ' Every input is disabled while ObjCtrl works so the folder and buttons cannot
                ' change mid-check, and all are enabled again afterwards whatever the result.
                BtnOk.Enabled = False
                BtnAnnuler.Enabled = False
                BtnRecFiles.Enabled = False
                BtnStart.Enabled = False
                OptDirBiblio.Enabled = False
                ChpDirRecherche.Enabled = False

                '1. Controle les Références de Fichiers
                ProgressBar.Value = 0
                ProgressBar.Minimum = 0
                ' The bar is sized by the reference row count so Counter values from ObjCtrl fill
                ' it; with 250 references, a Counter value of 250 shows it full.
                ProgressBar.Maximum = m_TblReference.Count
                LblStatus.Text = "Références : " & m_TblReference.Count.ToString & " >>> Contrôle si les Fichiers référencés existe... "
                ProgressBar.Refresh()

                'Reference_Article
                m_Result = ObjCtrl.CtrlReferencesArticleToFiles(ChpDirRecherche.Text)
                ' Steps 2 and 3 only reset the progress bar and status and set Succes again; a
                ' failure in step 1 skips both and leaves m_Result as ObjCtrl returned it.
                If m_Result = CtrlOptionsInsertResult.Succes Then
                    '2. Recherche les Fichiers dans le dossier de gestion

                    ProgressBar.Value = 0
                    ProgressBar.Minimum = 0
                    ProgressBar.Maximum = m_Files.Length
                    LblStatus.Text = "Fichiers : " & m_Files.Length.ToString & " >>> Contrôle les Références de Fichiers... "
                    ProgressBar.Refresh()

                    m_Result = CtrlOptionsInsertResult.Succes
                End If

                If m_Result = CtrlOptionsInsertResult.Succes Then
                    '3. Contrôle si il y a des options d'insertion multiples
                    ProgressBar.Value = 0
                    ProgressBar.Minimum = 0
                    ProgressBar.Maximum = m_TblReference.Count
                    LblStatus.Text = "Contrôle les Options d'insertion... "
                    ProgressBar.Refresh()

                    m_Result = CtrlOptionsInsertResult.Succes
                End If

                'Activation des Buttons
                BtnOk.Enabled = True
                BtnAnnuler.Enabled = True
                BtnRecFiles.Enabled = True
                OptDirBiblio.Enabled = True
                ChpDirRecherche.Enabled = True
                BtnStart.Enabled = True
                ' The buttons swap back to search, so a new search is needed before another check.
                BtnStart.Visible = False
                BtnRecFiles.Visible = True

                ' The final message reads ObjCtrl.OptionsInsertResult, not m_Result; for ExError
                ' the exception text held by ObjCtrl is also shown in a message box.
                Select Case ObjCtrl.OptionsInsertResult
                    Case CtrlOptionsInsertResult.Succes
                        LblStatus.Text = "Contrôle terminé avec succès..."
                    Case CtrlOptionsInsertResult.DataError
                        LblStatus.Text = "Contrôle Terminé avec une erreur de Data..."
                    Case CtrlOptionsInsertResult.ExError
                        LblStatus.Text = "Contrôle Terminé avec une erreur..."
                        MessageBox.Show(ObjCtrl.ExError.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Case "BtnRecFiles"
                BtnAnnuler.Enabled = False
                BtnOk.Enabled = False
                BtnRecFiles.Enabled = False
                BtnStart.Enabled = False
                OptDirBiblio.Enabled = False
                ChpDirRecherche.Enabled = False

                'Récupération des fichiers du répertoire de la bibliothèque
                Dim PathAndName As String = CsFileFolder.SubsPathBiblio(ChpDirRecherche.Text)
                If IO.Directory.Exists(PathAndName) Then
                    m_Files = ObjCtrl.GetFiles(PathAndName)
                    ' A zero-length result keeps the search button in place, so a check cannot
                    ' start on an empty folder.
                    If m_Files.Length > 0 Then
                        BtnStart.Visible = True
                        BtnRecFiles.Visible = False
                        LblStatus.Text = m_Files.Length.ToString & " Fichiers Trouvés"
                    Else
                        LblStatus.Text = "Aucun Fichier Trouvé"
                    End If
                Else
                    MessageBox.Show("Le Dossier " & PathAndName & " n'existe pas !.", "Recherche de Fichiers", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                'Activation des Buttons
                BtnOk.Enabled = True
                BtnAnnuler.Enabled = True
                BtnRecFiles.Enabled = True
                BtnStart.Enabled = True
                OptDirBiblio.Enabled = True
                ChpDirRecherche.Enabled = True

        End Select
    End Sub

    Private Sub ObjCtrl_Counter(ByVal Value As Integer) Handles ObjCtrl.Counter
        ' The value is assigned directly, so ObjCtrl has to count within the Minimum and Maximum
        ' set by the current step.
        ProgressBar.Value = Value
        ProgressBar.Refresh()
    End Sub

    Private Sub ObjCtrl_DatasError(ByVal Value As Exception) Handles ObjCtrl.DatasError
        LblStatus.Text = "Erreur lors de la mise à jour des Datas..."
        ' DoEvents lets the new label text paint before control returns to ObjCtrl.
        Application.DoEvents()
    End Sub

    Private Sub ObjCtrl_EndFilesFind(ByVal FilesCount As Integer) Handles ObjCtrl.EndFilesFind
        LblStatus.Text = FilesCount.ToString & " Fichiers Trouvés..."
    End Sub

    Private Sub OptDirBiblio_CheckedChanged(sender As Object, e As EventArgs) Handles OptDirBiblio.CheckedChanged
        If OptDirBiblio.Checked Then
            ChpDirRecherche.Text = CsFileFolder.GetBiblioPath
        Else
            ChpDirRecherche.Text = m_FolderPath
        End If

        'Set Property
        m_FolderPathBiblio = OptDirBiblio.Checked

        'Raz Button Recherche de Fichiers
        BtnStart.Visible = False
        BtnRecFiles.Visible = True

    End Sub

    Private Sub ObjCtrl_UpdateDatas(ByVal Value As Data.DataTable) Handles ObjCtrl.UpdateDatas
        LblStatus.Text = "Veuillez patienter, mise à jour des Datas..."
        Application.DoEvents()
        ' This is the only place the flag is set, so any UpdateDatas event, whatever its table,
        ' marks the data as changed.
        m_DataUpdated = True
    End Sub
End Class
