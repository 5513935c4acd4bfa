' Builds a new catalogue database by copying the template file from the support folder into the
' catalogue folder and, unless only the catalogue is wanted, adding a first tariff to it. Shown
' reads both folders, enables fields by mode and only then arms SetValues, which every field
' change reruns to rebuild the file name, gate OK and cache the entries. The first OK runs
' CreateCatalogue, whose CtrlArguments rescans existing catalogues into the shared list so
' ExistTarif can reject a duplicate tariff; a second OK closes with DialogResult.OK. In Tarif mode
' OK just closes, and the caller reads the cached values through the properties.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinProgressBar

Imports MelviBex
Imports MelviBex.CsFileFolder

''' <summary>
''' State lives in fields shared by the event handlers: m_FormLoaded gates SetValues,
''' m_CatalogueCreated switches OK from create to close, and m_TblListCatalogue is the one list that
''' GetCatalogues fills and ExistTarif reads.
''' </summary>
Public Class CFNewCatalogue
    Private m_FormLoaded As Boolean
    Private m_CatalogueCreated As Boolean
    Private m_CreatedOnlyCatalogue As Boolean
    Private m_CreatedOnlyCatalogueEnabled As Boolean
    Private m_CatalogueDir As String
    Private m_SupportPath As String
    ''' <summary>
    ''' Catalogue mode builds the file name from the tariff number and creates the file; Tarif mode
    ''' only collects values and shows whatever DataBaseName the caller set.
    ''' </summary>
    Private m_TypeCatalogue As TypeCatalogue
    Private m_DataBaseName As String
    Private m_NoTarif As String
    Private m_NoTafifSufix As String
    Private m_Tarif As String
    Private m_Information As String
    Private m_URL As String
    ''' <summary>
    ''' Looked up in the support folder; CtrlArguments refuses to create when it is missing, and
    ''' CreateCatalogue copies it to m_DataBaseName.
    ''' </summary>
    Public Const NEW_GABARIT_DBNAME As String = "SSDBCAT.mdg"
    ''' <summary>
    ''' Assigned only by CreateCatalogue when a tariff is also inserted, so it stays as it was in
    ''' create-only or Tarif mode.
    ''' </summary>
    Private m_ObjCatalogueOleDbServer As CsCatalogueOleDbServer
    Private m_TblArticleInfos As DsCatalogue.Article_TarifsDataTable
    Property TypeNewCatalogue() As TypeCatalogue
        Get
            Return (m_TypeCatalogue)
        End Get
        Set(ByVal Value As TypeCatalogue)
            m_TypeCatalogue = Value
        End Set
    End Property

    ''' <summary>
    ''' In Catalogue mode SetValues overwrites this with the built path; in Tarif mode the value set
    ''' here is only displayed in ChpNewDbName.
    ''' </summary>
    Property DataBaseName() As String
        Get
            Return (m_DataBaseName)
        End Get
        Set(ByVal Value As String)
            m_DataBaseName = Value
        End Set
    End Property

    ReadOnly Property Tarif() As String
        Get
            Return (m_Tarif)
        End Get
    End Property

    ReadOnly Property Information() As String
        Get
            Return (m_Information)
        End Get
    End Property

    ReadOnly Property URL() As String
        Get
            Return (m_URL)
        End Get
    End Property

    ''' <summary>
    ''' True only after CreateCatalogue succeeded on an OK click, so the caller can test it once the
    ''' dialog has closed.
    ''' </summary>
    ReadOnly Property CatalogueCreated() As Boolean
        Get
            CatalogueCreated = m_CatalogueCreated
        End Get

    End Property

    ''' <summary>
    ''' The getter reads the checkbox every time, so the field only mirrors the control; setting a
    ''' new value changes Checked, which raises CheckedChanged and reruns SetValues.
    ''' </summary>
    Property CreatedOnlyCatalogue() As Boolean
        Get
            m_CreatedOnlyCatalogue = CkCreateOnlyCatalogue.Checked
            Return m_CreatedOnlyCatalogue
        End Get

        Set(ByVal value As Boolean)
            m_CreatedOnlyCatalogue = value
            CkCreateOnlyCatalogue.Checked = value
        End Set
    End Property

    Property CreatedOnlyCatalogueEnabled() As Boolean
        Get
            m_CreatedOnlyCatalogueEnabled = CkCreateOnlyCatalogue.Enabled
            Return m_CreatedOnlyCatalogueEnabled
        End Get

        Set(ByVal value As Boolean)
            m_CreatedOnlyCatalogueEnabled = value
            CkCreateOnlyCatalogue.Enabled = value
        End Set
    End Property


    Private Sub CFAcDialog_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Folders are read when the form is shown, so TypeNewCatalogue and DataBaseName set before
        ' showing are already in place below.
        m_CatalogueDir = CsFileFolder.GetCataloguePath
        m_SupportPath = CsFileFolder.GetAppSupportLocal

        ' Tariff number and suffix only matter in Catalogue mode, where they form the file name.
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
        System.Windows.Forms.Application.DoEvents()
        ' Set only now, so text and checkbox events raised while the controls are initialised are
        ' ignored by SetValues until this point.
        m_FormLoaded = True

        SetValues()
    End Sub

    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        Dim CurrentButton As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' Under Option Compare Text this name match is case-insensitive.
        Select Case CurrentButton.Name
            Case "BtnAnnuler"
                Me.Close()
                Exit Sub

            Case "BtnOk"
                Select Case m_TypeCatalogue
                    Case TypeCatalogue.Catalogue
                        ' Two-stage OK: the first click creates the file, hides Cancel and
                        ' relabels OK as Fermer; only the next click returns OK. A failed creation
                        ' leaves both buttons unchanged so the user can correct and retry.
                        If m_CatalogueCreated Then
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                            Exit Sub
                        Else
                            m_CatalogueCreated = CreateCatalogue()
                            If m_CatalogueCreated Then
                                BtnAnnuler.Visible = False
                                BtnOk.Text = "&Fermer"
                                Exit Sub
                            Else
                                Exit Sub
                            End If
                        End If
                    Case TypeCatalogue.Tarif
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                        Exit Sub
                End Select
        End Select
    End Sub

    Private Sub SetValues()
        If m_FormLoaded Then
            Select Case m_TypeCatalogue
                Case TypeCatalogue.Catalogue
                    ' Example: with tariff number "T12" and suffix "B", the name ends in
                    ' "T12B.accdb" when CkSufix is checked and in "T12.accdb" when not.
                    If CkSufix.Checked Then
                        m_DataBaseName = AddDirSep(m_CatalogueDir) & ChpNoTarif.Text & ChpNoTarifSufix.Text & ".accdb"
                    Else
                        m_DataBaseName = AddDirSep(m_CatalogueDir) & ChpNoTarif.Text & ".accdb"
                    End If

                Case TypeCatalogue.Tarif
                    'rien à faire ici
            End Select

            ChpNewDbName.Text = m_DataBaseName

            ' The tariff record's values are not used when only the file is created, so their
            ' fields are locked.
            ChpTarif.Enabled = Not (CkCreateOnlyCatalogue.Checked)
            ChpMateriel.Enabled = Not (CkCreateOnlyCatalogue.Checked)
            ChpInformation.Enabled = Not (CkCreateOnlyCatalogue.Checked)
            ChpURL.Enabled = Not (CkCreateOnlyCatalogue.Checked)

            ' Create-only needs just the tariff number; otherwise tariff, information, file name
            ' and tariff number must all be non-blank. ChpNoTarif is required in both modes, even
            ' when disabled.
            If CkCreateOnlyCatalogue.Checked Then
                BtnOk.Enabled = Not (ChpNoTarif.Text.Trim = String.Empty)
            Else
                BtnOk.Enabled = Not (ChpTarif.Text.Trim = String.Empty) And Not (ChpInformation.Text.Trim = String.Empty) And Not (ChpNewDbName.Text.Trim = String.Empty) And Not (ChpNoTarif.Text.Trim = String.Empty)
            End If

            '------- mémorisation en cas d'erreur lors de la création
            m_NoTarif = ChpNoTarif.Text
            m_Tarif = ChpTarif.Text
            m_Information = ChpInformation.Text
            m_URL = ChpURL.Text

            ' The green LED and hint signal that OK is allowed; red means a required field is
            ' still blank.
            If BtnOk.Enabled Then
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
                StatusBar.Panels("Status").Text = "Entrez les paramètres ou pressez Ok/Annuler"
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Else
                StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
                StatusBar.Panels("Status").Text = "Entrez les paramètres"
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the tariff is new or not needed, the template exists, and the target
    ''' file is absent or the user agrees to replace it; the first failing check shows its message
    ''' and skips the later ones.
    ''' </summary>
    Private Function CtrlArguments() As Boolean
        Dim CanCreate As Boolean = True

        ' Refreshes m_Tarif and m_DataBaseName from the fields before they are checked.
        SetValues()

        ' Rescans the catalogue folder so ExistTarif compares against tariffs currently on disk.
        m_TblListCatalogue = GetCatalogues(m_CatalogueDir)

        ' The duplicate check is skipped in create-only mode, since no tariff is inserted then.
        If ExistTarif(m_Tarif) And Not (CkCreateOnlyCatalogue.Checked) Then
            System.Windows.Forms.MessageBox.Show("Le Tarif <" & m_Tarif & "> existe déjà !.", "Création d'un Catalogue", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
            ChpTarif.Select()
            CanCreate = False
        ElseIf System.IO.File.Exists(AddDirSep(m_SupportPath) & NEW_GABARIT_DBNAME) Then
            If System.IO.File.Exists(m_DataBaseName) Then
                Dim Ans As Windows.Forms.DialogResult

                ' Button2 (No) is the default, so pressing Enter does not overwrite the existing
                ' file.
                Ans = System.Windows.Forms.MessageBox.Show("Le Fichier >" & m_DataBaseName & "> est existe déjà !." & vbNewLine _
                            & "Voulez-vous le remplacer ?.", "Nouveau Catalogue", _
                            Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Error, _
                            Windows.Forms.MessageBoxDefaultButton.Button2)

                If Ans = Windows.Forms.DialogResult.No Then
                    CanCreate = False
                End If
            End If
        Else
            System.Windows.Forms.MessageBox.Show("Le Fichier >" & AddDirSep(m_SupportPath) & "SSDBCAT.mdg> est n'existe pas !." & vbNewLine _
                        & "Veuillez contrôler le FolderPath SELREVEL.", "Nouveau Catalogue", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
            CanCreate = False
        End If

        If CanCreate Then
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = "Entrez les paramètres ou pressez Ok/Annuler"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        Else
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            StatusBar.Panels("Status").Text = "Entrez les paramètres"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        End If

        Return (CanCreate)
    End Function

    ''' <summary>
    ''' The progress bar runs 0 to 3: 1 while listing catalogues, 2 while copying the template, 3
    ''' while inserting the tariff. Any exception in these steps shows one generic message and
    ''' returns False.
    ''' </summary>
    Private Function CreateCatalogue() As Boolean
        Dim Created As Boolean

        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, création d'un Catalogue..."
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = 3
        System.Windows.Forms.Application.DoEvents()

        Try
            If CtrlArguments() Then
                StatusBar.Panels("Status").Text = "Liste des Catalogues..."
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 1
                System.Windows.Forms.Application.DoEvents()
                m_TblListCatalogue = GetCatalogues(m_CatalogueDir)

                StatusBar.Panels("Status").Text = "Création d'un nouveau Catalogue..."
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 2
                System.Windows.Forms.Application.DoEvents()

                ' Overwrite is True because an existing target has already been approved for
                ' replacement in CtrlArguments.
                System.IO.File.Copy(AddDirSep(m_SupportPath) & NEW_GABARIT_DBNAME, m_DataBaseName, True)
                SetValues()

                If Not (CkCreateOnlyCatalogue.Checked) Then
                    ' The server is opened on the freshly copied file and kept in
                    ' ObjCatalogueOleDbServer for the caller.
                    ObjCatalogueOleDbServer = New CsCatalogueOleDbServer(m_DataBaseName)
                    With ObjCatalogueOleDbServer
                        StatusBar.Panels("Status").Text = "Création d'un nouveau Tarif..."
                        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 3
                        System.Windows.Forms.Application.DoEvents()
                        ' Uses the values SetValues cached from the fields.
                        .CreateNewTarif(m_Tarif, m_Information, m_NoTarif, m_URL)
                    End With
                End If
                Created = True
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("Une Erreur c'est produite lors de la création d'un nouveau Catalogue !.", "Création d'un Catalogue", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

        If Created Then
            StatusBar.Panels("Status").Text = "Catalogue creé..."
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            System.Windows.Forms.Application.DoEvents()
        Else
            StatusBar.Panels("Status").Text = "Entrez les paramètres"
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            System.Windows.Forms.Application.DoEvents()
        End If

        ' The LED returns to green in both outcomes; only the status text tells success from
        ' failure.
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        Return (Created)

    End Function

#Region "Gestion des Catalogues "
    ''' <summary>
    ''' One row per tariff row found in any valid .accdb in the catalogue folder; GetCatalogues
    ''' clears and refills this same instance.
    ''' </summary>
    Private m_TblListCatalogue As New DsCatalogue.TblListCatalogueDataTable
    Private m_Files() As String
    Private m_NewOleDbConnection As CsCatalogueOleDbConnection
    Private m_CatalogueBaseName As String
    Private m_VersionCatalogueBase As String
    Private m_CatalogueBaseIsValid As Boolean
    Private m_CnCatalogue As System.Data.OleDb.OleDbConnection
    Private m_DaArticleTarif As New DsCatalogueTableAdapters.Article_TarifsTableAdapter


    ''' <summary>
    ''' Returns the shared m_TblListCatalogue itself after refilling it. An empty DirCatalogue
    ''' returns Nothing, and a failure outside the per-file loop returns a new empty table instead.
    ''' </summary>
    Public Function GetCatalogues(ByVal DirCatalogue As String) As DsCatalogue.TblListCatalogueDataTable
        Dim TblListCatalogue As DsCatalogue.TblListCatalogueDataTable = New DsCatalogue.TblListCatalogueDataTable
        Dim File As String
        Dim DbFiles() As String
        Dim Tarif As String
        Dim Information As String
        Dim Row As DsCatalogue.Article_TarifsRow
        Dim TblListCatalogueRow As DsCatalogue.TblListCatalogueRow

        If DirCatalogue = "" Then
            Return Nothing
            Exit Function
        End If

        Try
            ' If the folder is missing, m_Files keeps the previous listing and the shared list is
            ' not cleared.
            If (IO.Directory.Exists(DirCatalogue)) Then
                m_Files = IO.Directory.GetFiles(DirCatalogue, "*.accdb")
                m_TblListCatalogue.Rows.Clear()
            End If

            If m_Files.Length > 0 Then
                DbFiles = m_Files
                For Each File In DbFiles
                    '----- Initialisations
                    m_NewOleDbConnection = New CsCatalogueOleDbConnection(File, False, True)
                    ' Files whose connection object reports an invalid catalogue base are skipped.
                    If m_NewOleDbConnection.CatalogueBaseIsValid = True Then
                        ' A file whose tariffs fail to load is skipped by the empty Catch, and the
                        ' scan goes on with the next file.
                        Try
                            ' The one shared adapter is repointed at each file in turn;
                            ' DaArticleTarif below returns this same adapter.
                            m_DaArticleTarif.Connection = m_NewOleDbConnection.Connection
                            '----- Chargements des données
                            m_TblArticleInfos = DaArticleTarif.GetData
                            If TblArticleInfos.Rows.Count > 0 Then
                                TblListCatalogueRow = Nothing
                                ' Each Article_Tarifs row adds one list row with URL left blank.
                                ' Example: two files holding 3 and 1 tariff rows give 4 list rows.
                                For Each Row In TblArticleInfos
                                    Tarif = Row.Tarif
                                    Information = Row.Information
                                    TblListCatalogueRow = m_TblListCatalogue.NewRow
                                    TblListCatalogueRow.Tarif = Tarif
                                    TblListCatalogueRow.Information = Information
                                    TblListCatalogueRow.DataBaseName = File
                                    TblListCatalogueRow.NoTarif = Row.NoTarif
                                    TblListCatalogueRow.URL = ""
                                    m_TblListCatalogue.Rows.Add(TblListCatalogueRow)
                                Next
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End If

            TblListCatalogue = m_TblListCatalogue
        Catch ex As Exception

        End Try

        Return (TblListCatalogue)
    End Function

    ''' <summary>
    ''' Looks Tarif up as the single-column key of the shared list. A Nothing or empty list, or any
    ''' exception from the lookup, gives False.
    ''' </summary>
    Public Function ExistTarif(ByVal Tarif As String) As Boolean
        Dim Exist As Boolean

        Try
            If m_TblListCatalogue IsNot Nothing AndAlso m_TblListCatalogue.Rows.Count > 0 Then
                Exist = m_TblListCatalogue.Rows.Contains(New Object() {Tarif})
            End If
        Catch ex As Exception

        End Try

        Return (Exist)
    End Function

    ''' <summary>
    ''' Every field change reruns SetValues, so the name, the OK state and the cached values stay
    ''' current.
    ''' </summary>
    Private Sub ChpNoTarif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChpNoTarif.TextChanged
        SetValues()
    End Sub

    Private Sub Chp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChpTarif.TextChanged, ChpMateriel.TextChanged, ChpInformation.TextChanged, ChpNoTarifSufix.TextChanged
        SetValues()
    End Sub

    Private Sub CkSufix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkSufix.CheckedChanged
        SetValues()
    End Sub

    Private Sub CkCreateOnlyCatalogue_CheckedChanged(sender As Object, e As EventArgs) Handles CkCreateOnlyCatalogue.CheckedChanged
        SetValues()
    End Sub

#End Region


    ''' <summary>
    ''' Holds the server CreateCatalogue opened on the new file to insert the tariff.
    ''' </summary>
    Public Property ObjCatalogueOleDbServer() As CsCatalogueOleDbServer
        Get
            Return (m_ObjCatalogueOleDbServer)
        End Get
        Set(ByVal value As CsCatalogueOleDbServer)
            m_ObjCatalogueOleDbServer = value
        End Set
    End Property

    ''' <summary>
    ''' The last Article_Tarifs table GetCatalogues loaded, from the last valid file it read.
    ''' </summary>
    Public Property TblArticleInfos() As DsCatalogue.Article_TarifsDataTable
        Get
            Return (m_TblArticleInfos)
        End Get
        Set(ByVal value As DsCatalogue.Article_TarifsDataTable)
            m_TblArticleInfos = value
        End Set
    End Property

    ''' <summary>
    ''' The same instance GetCatalogues fills; assigning a new table replaces the list ExistTarif
    ''' checks.
    ''' </summary>
    Public Property TblListCatalogue() As DsCatalogue.TblListCatalogueDataTable
        Get
            Return (m_TblListCatalogue)
        End Get
        Set(ByVal value As DsCatalogue.TblListCatalogueDataTable)
            m_TblListCatalogue = value
        End Set
    End Property

    ''' <summary>
    ''' The adapter whose Connection GetCatalogues changes for every file it reads.
    ''' </summary>
    Public Property DaArticleTarif() As DsCatalogueTableAdapters.Article_TarifsTableAdapter
        Get
            Return (m_DaArticleTarif)
        End Get
        Set(ByVal value As DsCatalogueTableAdapters.Article_TarifsTableAdapter)
            m_DaArticleTarif = value
        End Set
    End Property
End Class
