' Creates a new catalogue database by copying a template file from the application folder into the
' catalogue folder and, unless "create only catalogue" is ticked, adds a first tarif to it; in
' Tarif mode it only checks that the tarif name is new and closes with OK. Every text or checkbox
' change runs SetValues, which rebuilds the target path, enables fields and the OK button, and
' copies the inputs into the fields behind the public properties. OK in Catalogue mode runs
' CreateCatalogue, which validates through CtrlArguments before copying. Duplicate checks use
' GetCatalogues, which scans every .accdb file into m_TblListCatalogue, and ExistTarif searches
' that table. Option Compare Text makes the file's string = and <> comparisons case-insensitive.
Option Compare Text

Imports TelreNex
Imports MelviBex
Imports Infragistics.Win

Public Class CFNewCatalogue

    ''' <summary>
    ''' Template file looked up in the application folder (m_SELREVELDir); it is copied, with
    ''' overwrite, to make each new catalogue.
    ''' </summary>
    Public Const NEW_GABARIT_DBNAME As String = "SSDBCAT.mdg"
    Private ObjCatalogueOleDbServer As CsCatalogueOleDbServer
    Private TblArticleInfos As DsCatalogue.Article_TarifsDataTable
    ''' <summary>
    ''' SetValues does nothing until Shown sets this. TextChanged events raised while the controls
    ''' are set up therefore cannot build a path from an empty catalogue folder.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_CatalogueCreated As Boolean
    ''' <summary>
    ''' These two fields are refreshed from the checkbox on every get, so the checkbox, not the
    ''' field, holds the real state.
    ''' </summary>
    Private m_CreatedOnlyCatalogue As Boolean
    Private m_CreatedOnlyCatalogueEnabled As Boolean
    Private m_CatalogueDir As String
    Private m_SELREVELDir As String
    Private m_TypeCatalogue As TypeCatalogue
    Private m_DataBaseName As String
    Private m_NoTarif As String
    Private m_NoTafifSufix As String
    Private m_Tarif As String
    Private m_Information As String
    Private m_URL As String
    ''' <summary>
    ''' Tarifs found across all catalogue files. GetCatalogues clears and refills this same instance
    ''' and returns it, so ListCatalogue and the scan share one table.
    ''' </summary>
    Private m_TblListCatalogue As New DsCatalogue.TblListCatalogueDataTable
    ''' <summary>
    ''' Last directory listing, kept between calls. If the folder is missing, the previous listing
    ''' is reused. On a first call it is still Nothing, and the outer Catch in GetCatalogues returns
    ''' an empty table.
    ''' </summary>
    Private m_Files As String()

    Private m_NewOleDbConnection As CsCatalogueOleDbConnection
    Private m_CatalogueBaseName As String
    Private m_VersionCatalogueBase As String
    Private m_CatalogueBaseIsValid As Boolean
    Private m_CnCatalogue As OleDb.OleDbConnection

    Private DaArticleTarif As New DsCatalogueTableAdapters.Article_TarifsTableAdapter

    Public Property TypeNewCatalogue() As TypeCatalogue
        Get
            Return m_TypeCatalogue
        End Get
        Set(ByVal value As TypeCatalogue)
            m_TypeCatalogue = value
        End Set
    End Property

    Public Property DataBaseName() As String
        Get
            Return m_DataBaseName
        End Get
        Set(ByVal value As String)
            m_DataBaseName = value
        End Set
    End Property

    Public ReadOnly Property Tarif() As String
        Get
            Return m_Tarif
        End Get
    End Property

    Public ReadOnly Property Information() As String
        Get
            Return m_Information
        End Get
    End Property

    Public ReadOnly Property URL() As String
        Get
            Return m_URL
        End Get
    End Property

    Public ReadOnly Property CatalogueCreated() As Boolean
        Get
            Return m_CatalogueCreated
        End Get
    End Property

    ''' <summary>
    ''' The getter reads the checkbox, so it reports a change made by the user as well as one made
    ''' through the setter.
    ''' </summary>
    Public Property CreatedOnlyCatalogue() As Boolean
        Get
            m_CreatedOnlyCatalogue = CkCreateOnlyCatalogue.Checked
            Return m_CreatedOnlyCatalogue
        End Get
        Set(ByVal value As Boolean)
            m_CreatedOnlyCatalogue = value
            CkCreateOnlyCatalogue.Checked = value
        End Set
    End Property

    Public Property CreatedOnlyCatalogueEnabled() As Boolean
        Get
            m_CreatedOnlyCatalogueEnabled = CkCreateOnlyCatalogue.Enabled
            Return m_CreatedOnlyCatalogueEnabled
        End Get
        Set(ByVal value As Boolean)
            m_CreatedOnlyCatalogueEnabled = value
            CkCreateOnlyCatalogue.Enabled = value
        End Set
    End Property

    Public Property ListCatalogue() As DsCatalogue.TblListCatalogueDataTable
        Get
            Return m_TblListCatalogue
        End Get
        Set(ByVal value As DsCatalogue.TblListCatalogueDataTable)
            m_TblListCatalogue = value
        End Set
    End Property

    ''' <summary>
    ''' Folders are resolved before SetValues runs because SetValues builds the database path from
    ''' m_CatalogueDir. Tarif mode disables the number and suffix fields because the path is then
    ''' left as the caller set it.
    ''' </summary>
    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        m_CatalogueDir = CsFileFolder.GetCataloguePath
        m_SELREVELDir = CsFileFolder.GetAppPath
        Select Case m_TypeCatalogue
            Case TypeCatalogue.Catalogue
                ChpNoTarif.Enabled = True
                ChpNoTarifSufix.Enabled = True
                CkSufix.Enabled = True
            Case TypeCatalogue.Tarif
                ChpNoTarif.Enabled = False
                ChpNoTarifSufix.Enabled = False
                CkSufix.Enabled = False
        End Select
        StatusBar.Panels("Status").Text = "Entrez les paramètres"
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Application.DoEvents()
        ' The flag must be set before SetValues, or SetValues returns at once and the path and OK
        ' button stay unset.
        m_FormLoaded = True
        SetValues()
    End Sub

    ''' <summary>
    ''' Both buttons share one handler and are told apart by control Name, so renaming either button
    ''' stops its case from matching.
    ''' </summary>
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles _
   BtnAnnuler.Click, BtnOk.Click

        Select Case CType(sender, Misc.UltraButton).Name

            Case "BtnAnnuler"

                Me.Close()

            Case "BtnOk"

                Select Case m_TypeCatalogue
                    Case TypeCatalogue.Catalogue

                        ' OK works in two steps. The first click creates the catalogue, hides
                        ' Cancel and relabels OK "&Fermer"; the second click returns
                        ' DialogResult.OK. If creation fails, the dialog stays open for another
                        ' attempt.
                        If m_CatalogueCreated Then
                            Me.DialogResult = DialogResult.OK
                            Me.Close()
                        Else
                            m_CatalogueCreated = CreateCatalogue()
                            If m_CatalogueCreated Then
                                BtnAnnuler.Visible = False
                                BtnOk.Text = "&Fermer"
                            End If
                        End If
                    Case TypeCatalogue.Tarif
                        ' Nothing is created in Tarif mode. The caller reads Tarif, Information
                        ' and URL after DialogResult.OK.
                        If ExistTarif(m_Tarif) Then
                            MessageBox.Show("Le Tarif <" & m_Tarif & "> existe déjà !.", _
                            "Création d'un Tarif", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ChpTarif.Select()
                            ' Leaves the inner Select and skips the close, so the user can correct
                            ' the name.
                            Exit Select
                        End If
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                End Select
        End Select

    End Sub

    Private Sub SetValues()

        If Not m_FormLoaded Then Exit Sub

        Select Case m_TypeCatalogue
            Case TypeCatalogue.Catalogue
                ' Example: catalogue folder C:\Cat, number "12", suffix "A". Ticked, this gives
                ' C:\Cat\12A.accdb; unticked, it gives C:\Cat\12.accdb.
                If CkSufix.Checked Then
                    m_DataBaseName = CsFileFolder.AddDirSep(m_CatalogueDir) & ChpNoTarif.Text & ChpNoTarifSufix.Text & ".accdb"
                Else
                    m_DataBaseName = CsFileFolder.AddDirSep(m_CatalogueDir) & ChpNoTarif.Text & ".accdb"
                End If
            ' In Tarif mode m_DataBaseName stays whatever was set through DataBaseName.
            Case TypeCatalogue.Tarif

        End Select

        ChpNewDbName.Text = m_DataBaseName

        ' When only the catalogue is created, the tarif fields are unused and are disabled.
        ChpTarif.Enabled = Not CkCreateOnlyCatalogue.Checked
        ChpInformation.Enabled = Not CkCreateOnlyCatalogue.Checked
        ChpURL.Enabled = Not CkCreateOnlyCatalogue.Checked

        ' Catalogue-only needs just a number. Otherwise tarif, information and path must be
        ' non-blank after Trim, and URL is optional.
        If CkCreateOnlyCatalogue.Checked Then
            BtnOk.Enabled = ChpNoTarif.Text.Trim() <> String.Empty
        Else
            BtnOk.Enabled = ChpTarif.Text.Trim() <> String.Empty And
                            ChpInformation.Text.Trim() <> String.Empty And
                            ChpNewDbName.Text.Trim() <> String.Empty
        End If
        ' Fields read by the read-only properties and by CreateCatalogue.
        m_NoTarif = ChpNoTarif.Text
        m_Tarif = ChpTarif.Text
        m_Information = ChpInformation.Text
        m_URL = ChpURL.Text
        If BtnOk.Enabled Then
            StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Lime
            StatusBar.Panels("Status").Text = "Entrez les paramètres ou pressez Ok/Annuler"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Else
            StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Red
            StatusBar.Panels("Status").Text = "Entrez les paramètres"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: duplicate tarif (skipped for catalogue-only), template present, then
    ''' overwrite confirmation. The first failure ends the checks, so at most one message is shown.
    ''' </summary>
    Private Function CtrlArguments() As Boolean

        Dim Res As Boolean = True

        SetValues()

        ' Rescans the folder so a catalogue added since the last scan counts in the duplicate
        ' check.
        m_TblListCatalogue = GetCatalogues(m_CatalogueDir)
        If ExistTarif(m_Tarif) And Not CkCreateOnlyCatalogue.Checked Then
            MessageBox.Show("Le Tarif <" & m_Tarif & "> existe déjà !.", _
                        "Création d'un Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ChpTarif.Select()
            Res = False
        ElseIf Not System.IO.File.Exists(CsFileFolder.AddDirSep(m_SELREVELDir) & NEW_GABARIT_DBNAME) Then
            MessageBox.Show("Le Fichier >" & CsFileFolder.AddDirSep(m_SELREVELDir) & "SSDBCAT.mdg> est n'existe pas !." & vbCrLf _
            & "Veuillez contrôler le dossier SELREVEL.", _
                        "Nouveau Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Res = False
        ElseIf IO.File.Exists(m_DataBaseName) Then
            ' Button2 makes No the default, so Enter does not replace an existing file.
            If MessageBox.Show("Le Fichier >" & m_DataBaseName & "> est existe déjà !." & vbCrLf _
            & "Voulez-vous le remplacer ?.", _
                        "Nouveau Catalogue", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Res = False
            End If
        End If

        If Res Then
            StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Lime
            StatusBar.Panels("Status").Text = "Entrez les paramètres ou pressez Ok/Annuler"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Else
            StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Red
            StatusBar.Panels("Status").Text = "Entrez les paramètres"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        End If
        Return Res

    End Function

    ''' <summary>
    ''' Returns True only when validation, copy and, if requested, tarif creation all finish. Any
    ''' exception shows one generic message and returns False. If CreateNewTarif throws, the copied
    ''' file is still on disk.
    ''' </summary>
    Private Function CreateCatalogue() As Boolean

        Dim MyRes As Boolean

        StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, création d'un Catalogue..."
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        ' Three progress steps: listing (1), copying (2), tarif creation (3).
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = 3
        Application.DoEvents()

        Try

            If CtrlArguments() Then

                StatusBar.Panels("Status").Text = "Liste des Catalogues..."
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 1
                Application.DoEvents()

                ' The list is rebuilt before the copy, so it does not contain the new file.
                m_TblListCatalogue = GetCatalogues(m_CatalogueDir)
                StatusBar.Panels("Status").Text = "Création d'un nouveau Catalogue..."
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 2
                Application.DoEvents()

                ' Overwrite is True; replacing an existing file was already confirmed in
                ' CtrlArguments.
                IO.File.Copy(CsFileFolder.AddDirSep(m_SELREVELDir) & NEW_GABARIT_DBNAME, m_DataBaseName, True)

                SetValues()

                If Not CkCreateOnlyCatalogue.Checked Then
                    ' Opens the fresh copy and writes the first tarif with its information, number
                    ' and URL.
                    ObjCatalogueOleDbServer = New CsCatalogueOleDbServer(m_DataBaseName)
                    With ObjCatalogueOleDbServer
                        StatusBar.Panels("Status").Text = "Création d'un nouveau Tarif..."
                        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 3
                        Application.DoEvents()
                        .CreateNewTarif(m_Tarif, _
                                        m_Information, m_NoTarif, m_URL)
                    End With
                End If

                MyRes = True
            End If

        Catch ex As Exception

            MessageBox.Show("Une Erreur c'est produite lors de la création d'un nouveau Catalogue !.", _
                "Création d'un Catalogue", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        If MyRes Then
            StatusBar.Panels("Status").Text = "Catalogue creé..."
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Application.DoEvents()
        Else
            StatusBar.Panels("Status").Text = "Entrez les paramètres"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Application.DoEvents()
        End If
        ' The LED goes back to green in both outcomes, since the dialog is idle again.
        StatusBar.Panels("BindingLed").Appearance.BackColor = Drawing.Color.Lime
        Return MyRes
    End Function

    ''' <summary>
    ''' Opens each .accdb file in the folder. For each valid one, it reads Article_Tarifs and
    ''' appends one list row per tarif with the file path, the current year and an IdList counted
    ''' from 0 within that file. Example: files with 2 and 1 tarif rows give 3 rows with IdList 0,
    ''' 1, then 0. A file whose read throws is skipped by the inner Catch. An empty folder string
    ''' returns Nothing.
    ''' </summary>
    Public Function GetCatalogues(ByVal DirCatalogue As String) As DsCatalogue.TblListCatalogueDataTable

        Dim TblLists As New DsCatalogue.TblListCatalogueDataTable()
        Dim RowsInfos As DsCatalogue.Article_TarifsRow
        Dim RowList As DsCatalogue.TblListCatalogueRow
        Dim CatalogueBaseName As String
        Dim Tarif As String
        Dim Information As String
        Dim IdList As Integer

        If DirCatalogue = "" Then

            Return Nothing

        End If
        Try

            If System.IO.Directory.Exists(DirCatalogue) Then

                m_Files = System.IO.Directory.GetFiles(DirCatalogue, "*.accdb")

                ' Clearing happens only when the folder exists, so a missing folder keeps the
                ' earlier rows.
                m_TblListCatalogue.Rows.Clear()
            End If
            If m_Files.Length > 0 Then

                For Each CatalogueBaseName In m_Files

                    m_NewOleDbConnection = New CsCatalogueOleDbConnection(CatalogueBaseName, False, True)

                    If m_NewOleDbConnection.CatalogueBaseIsValid Then

                        Try

                            ' One table adapter is pointed at each file's connection in turn.
                            DaArticleTarif.Connection = m_NewOleDbConnection.Connection
                            TblArticleInfos = DaArticleTarif.GetData()

                            If TblArticleInfos.Rows.Count > 0 Then

                                IdList = -1
                                RowList = Nothing
                                For Each RowsInfos In TblArticleInfos

                                    Tarif = RowsInfos.Tarif
                                    Information = RowsInfos.Information

                                    ' The row comes from the same table it is added to, so its
                                    ' schema matches.
                                    RowList = CType(m_TblListCatalogue.NewRow, DsCatalogue.TblListCatalogueRow)

                                    With RowList
                                        IdList += 1
                                        .Tarif = Tarif
                                        .Information = Information
                                        .DataBaseName = CatalogueBaseName
                                        .NoTarif = RowsInfos.NoTarif
                                        .URL = ""
                                        ' IdYear records the year of the scan, not a value read
                                        ' from the file.
                                        .IdYear = CShort(Date.Now.Year)
                                        .IdList = IdList

                                    End With

                                    m_TblListCatalogue.Rows.Add(RowList)

                                Next

                            End If

                        Catch exp As Exception

                        End Try

                    End If

                Next

            End If
            TblLists = m_TblListCatalogue

        Catch ex As Exception

        End Try

        Return TblLists

    End Function

    ''' <summary>
    ''' The table is loaded lazily when it is Nothing or empty. The lookup passes Tarif as the
    ''' single primary-key value to Rows.Contains. Example: a scan that found "T1" in any file makes
    ''' ExistTarif("T1") True. An empty table or a throwing lookup leaves the function's default
    ''' False.
    ''' </summary>
    Public Function ExistTarif(ByVal Tarif As String) As Boolean

        If m_TblListCatalogue Is Nothing Then
            m_TblListCatalogue = GetCatalogues(m_CatalogueDir)
        ElseIf m_TblListCatalogue.Rows.Count = 0 Then
            m_TblListCatalogue = GetCatalogues(m_CatalogueDir)
        End If

        Try
            If m_TblListCatalogue.Rows.Count > 0 Then
                Return m_TblListCatalogue.Rows.Contains(New Object() {Tarif})
            End If
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Every input change goes through SetValues, so the path, the OK button and the cached values
    ''' follow each keystroke.
    ''' </summary>
    Private Sub ChpNoTarif_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpNoTarif.TextChanged
        SetValues()
    End Sub

    Private Sub Chp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpTarif.TextChanged, ChpInformation.TextChanged, ChpNoTarifSufix.TextChanged, ChpURL.TextChanged
        SetValues()
    End Sub

    ''' <summary>
    ''' Toggling the suffix changes the built file name at once.
    ''' </summary>
    Private Sub CkSufix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkSufix.CheckedChanged
        SetValues()
    End Sub

    ''' <summary>
    ''' Toggling this switches which fields are required and which are enabled.
    ''' </summary>
    Private Sub CkCreateOnlyCatalogue_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkCreateOnlyCatalogue.CheckedChanged
        SetValues()
    End Sub

End Class
