Option Compare Text

Imports TelreNex
Imports ZalbeTra
Imports PeltaNia
Imports ObnoTia
Imports RenteNor
Imports JalteLio
Imports LanvoVia
Imports MelviBex

''' <summary>
''' Besides being the MDI form, the class hooks window messages through IWindowTarget: every message
''' goes to _toolStripTarget first, and a mouse-activate result is then adjusted so that a click
''' which activates the window is not thrown away.
''' </summary>
Public Class CFMDI
    Implements IWindowTarget

    ''' <summary>
    ''' Receives each message and handle change before any adjustment here; both IWindowTarget
    ''' members call it with no Nothing check, so it must be assigned before the first message
    ''' arrives.
    ''' </summary>
    Private _toolStripTarget As IWindowTarget

    ''' <summary>
    ''' Win32 message sent when the mouse is pressed over an inactive window; its reply chooses
    ''' whether the window activates and whether the click is kept.
    ''' </summary>
    Friend Const WM_MOUSEACTIVATE As UInteger = &H21
    ''' <summary>
    ''' Reply that activates the window and still delivers the click.
    ''' </summary>
    Friend Const MA_ACTIVATE As UInteger = 1
    ''' <summary>
    ''' Reply that activates the window but discards the click; WindowMessageHandler replaces it
    ''' with MA_ACTIVATE.
    ''' </summary>
    Friend Const MA_ACTIVATEANDEAT As UInteger = 2

    ''' <summary>
    ''' Registry section for symbol insertion settings. Being a constant, it can be read from the
    ''' Shared ObjInsertSym_FormClosing as well as from OpenSymboles, which also appends the current
    ''' CFC to it to build a subsection.
    ''' </summary>
    Public Const REG_SECTION_INSERTSYM As String = "SSINSERT"

    ''' <summary>
    ''' Lets the inner target answer first and then only rewrites its answer. Example: on a first
    ''' click over an inactive window, if the inner target replied 2 (activate and eat), Result
    ''' becomes 1, so the window activates and the same click still reaches the control under the
    ''' mouse. Any other message or reply passes through unchanged.
    ''' </summary>
    Private Sub WindowMessageHandler(ByRef m As System.Windows.Forms.Message) Implements System.Windows.Forms.IWindowTarget.OnMessage

        ' Must come before the check below, because the check reads the Result that this call
        ' sets; m is ByRef, so the change made below is what the message loop sees.
        _toolStripTarget.OnMessage(m)

        If m.Msg = WM_MOUSEACTIVATE AndAlso m.Result = New IntPtr(MA_ACTIVATEANDEAT) Then

            m.Result = New IntPtr(MA_ACTIVATE)
        End If
    End Sub

    ''' <summary>
    ''' Forwards handle changes unchanged, so the inner target keeps tracking the window's current
    ''' handle.
    ''' </summary>
    Private Sub OnHandleChange(ByVal newHandle As System.IntPtr) Implements System.Windows.Forms.IWindowTarget.OnHandleChange
        _toolStripTarget.OnHandleChange(newHandle)
    End Sub

    ''' <summary>
    ''' Incremented each time a child form is shown, including when a reused form is shown again.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    Private m_BaseName As String
    ''' <summary>
    ''' Set in LoadDatas to the connection of each valid server in turn, so it ends up holding the
    ''' last one filled (the AcDatas server's when its database is valid); Shown reads its
    ''' DataSource for the title.
    ''' </summary>
    Private CnData As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Catalogue connection and table list, captured from the catalogue server after its first fill
    ''' in LoadDatas.
    ''' </summary>
    Private CnCatalogue As System.Data.OleDb.OleDbConnection
    Private m_TblListCatalogue As DsCatalogue.TblListCatalogueDataTable
    ''' <summary>
    ''' Tarif read from the catalogue server before its first fill in LoadDatas; later tarif changes
    ''' go straight from the server to the children.
    ''' </summary>
    Private m_Tarif As String

    ''' <summary>
    ''' Folder paths read from CsFileFolder and the registry in GetRegValues during Load.
    ''' </summary>
    Private m_AppPath As String
    Private m_DirDatas As String
    Private m_DirImages As String
    Private m_DirCatalogues As String
    Private IndexColorLayer As Integer = -1

    ''' <summary>
    ''' Shared data servers, assigned in LoadDatas or LoadDatasXml. Their Progress, DataLoad,
    ''' InitRowsUpdate and RowUpdated events drive the status bar through the handlers below. Under
    ''' the technical licence only the datas and AcDatas servers are assigned, so the pinsert and
    ''' catalogue fields stay Nothing.
    ''' </summary>
    Private WithEvents ObjDatasServer As CsDatasOleDbServer
    Private WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
    Private WithEvents ObjCatalogueServer As CsCatalogueOleDbServer
    Private WithEvents ObjPinsertServer As CsPinsertOleDbServer
    ''' <summary>
    ''' Child forms. While a field is not Nothing, its form is reused and shown again; its Closed
    ''' handler sets the field back to Nothing so the next open creates a fresh instance. WithEvents
    ''' binds their Handles clauses to whichever instance the field holds.
    ''' </summary>
    Private WithEvents ObjPreferences As CFPreferences
    Private WithEvents ObjClient As CFClient
    Private WithEvents ObjCatalogue As CFCatalogue
    Private WithEvents ObjCadNorm As CFCadNorm
    Private WithEvents ObjLayerIsol As CFLayerIsol
    Private WithEvents ObjsMateriel As CFsMateriel
    Private WithEvents ObjInsertSym As CFInsertSym
    Private WithEvents ObjImportDatas As CFImportDatas
    Private WithEvents ObjCtrlDatas As CFCtrlDatas
    Private WithEvents ObjCalibrage As CFAwCalibrage
    Private WithEvents ObjElevation As CFAwElevation

    Private HasErrors As Boolean
    ''' <summary>
    ''' Read in GetRegValues. CRTE_TechLicence switches Shown to the XML-only path and switches
    ''' OpenCadNorm and OpenLayerIsol to XML data.
    ''' </summary>
    Private m_TypeLicence As TypeLicence

    Private Sub CFMDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SetRegValues()
    End Sub

    ''' <summary>
    ''' Load fires before Shown, so the licence type and folders read here are ready when Shown
    ''' loads data.
    ''' </summary>
    Private Sub CFMDI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GetRegValues()
    End Sub

    Private Sub CFMDI_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Console.WriteLine("ResizeEnd")
    End Sub

    ''' <summary>
    ''' Startup loading. Both strips are disabled and the LED turns red, with DoEvents before and
    ''' after so those changes paint before the long load starts. Under the technical licence it
    ''' loads only the XML data, hides the Tools menu and the toolbar items that need other servers,
    ''' and leaves early; otherwise it runs LoadDatas and titles the window with the data source.
    ''' Finally re-enables the menu and turns the LED lime on every path, but the toolbar is
    ''' re-enabled only by the two success paths, so after an exception it stays disabled.
    ''' </summary>
    Private Sub CFMDI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()
            MenuStrip.Enabled = False
            ToolStrip.Enabled = False
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            Application.DoEvents()

            If m_TypeLicence = TypeLicence.CRTE_TechLicence Then
                ' The return value is not used; the toolbar is enabled whatever the three XML load
                ' flags say.
                LoadDatasXml()
                With Me.ToolStrip
                    .Enabled = True
                    ' Only items whose openers need nothing but ObjAcDatasServer stay usable:
                    ' OpenCadNorm and OpenLayerIsol touch no other server in their XML branch,
                    ' while the hidden ones read the datas, pinsert or catalogue servers, which
                    ' this path leaves unfilled or Nothing.
                    .Items("TsMateriel").Visible = False
                    .Items("TsSymboles").Visible = False
                    .Items("TsCalibrage").Visible = False
                    .Items("TsElevation").Visible = False
                    .Items("TsClients").Visible = False
                    .Items("TsCatalogue").Visible = False

                    Me.MenuStrip.Items("MnuTools").Visible = False

                    TswDataBase.Visible = False
                    Me.Text = " DwgCleanTools Application..."
                End With

                ' Exit Sub inside Try still runs the Finally block, so the menu and LED are
                ' restored on this path too.
                Exit Sub
            End If

            ' The return value is ignored; LoadDatas reports a failed load itself, and the code
            ' below still runs.
            LoadDatas()
            ToolStrip.Enabled = True
            TswDataBase.Visible = False
            ' CnData is whatever connection LoadDatas assigned last. If none of the three servers
            ' had a valid database, it is Nothing, reading DataSource throws, and the Catch below
            ' reports it. This title replaces the ones LoadDatas set.
            Me.Text = " SELREVEL Application dans > " & CnData.DataSource
        Catch ex As Exception
            MessageBox.Show("Erreur lors de du chargement de l'Application" & ControlChars.CrLf & ex.Message, "Chargement de l'application", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This status text does not stay: Finally clears Status right after, so the message
            ' box is the lasting report.
            StatusBar.Panels("Status").Text = "Erreur lors du chargement des données..."
        Finally
            ' Runs on every path, including the early Exit Sub.
            MenuStrip.Enabled = True
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        End Try
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SetRegValues()

    End Sub

    ''' <summary>
    ''' Called during Load. DoEvents lets the form paint before the registry and folder lookups. If
    ''' no ImagesDir value exists under SSAPPLICATION, the relative default ..\Images is used.
    ''' </summary>
    Private Sub GetRegValues()

        Application.DoEvents()

        m_AppPath = CsFileFolder.GetAppPath
        m_DirDatas = CsFileFolder.GetDataPath
        m_DirImages = CsRegistre.GetRegSZ(RegRootKey.LOCAL_MACHINE, "SSAPPLICATION", "ImagesDir", "..\Images", False)
        m_DirCatalogues = CsFileFolder.GetBiblioPath
        ' Decides which data path Shown takes, and which one the CadNorm and LayerIsol openers
        ' take.
        m_TypeLicence = CsRegistre.GetTypeLicence

    End Sub

    Private Sub MenuStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

        Console.WriteLine(e.ClickedItem.Name)

        Select Case e.ClickedItem.Name
            Case "MnuWindows", "MnuTools", "MnuHelp"
        End Select

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswExit.Click

        Me.Close()

    End Sub

    Private Sub TswCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TswVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswVertical.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TswHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswHorizontal.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub TswArrangeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswArrangeIcons.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Closing each child raises its Closed event, so the matching field (ObjClient, ObjCatalogue
    ''' and so on) is reset and the next open builds a new form.
    ''' </summary>
    Private Sub TswCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswCloseAll.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Import runs only when no child window is open; otherwise it reports this and stops. A new
    ''' import form is made on every call, fed the six items from InitImportColl and shown modeless,
    ''' so the red LED turns back to lime as soon as the form appears, not when the import ends.
    ''' </summary>
    Private Sub TswImportDatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswImportDatas.Click
        If MdiChildren.Length <> 0 Then
            MessageBox.Show("Vous devez fermer toutes fenêtres pour utiliser cette fonction !.", "Importe les Datas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        StatusBar.Panels("Status").Text = "Importe les datas..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ObjImportDatas = New CFImportDatas()

        ' Set the Parent Form of the Child window.
        m_ChildFormNumber += 1

        With ObjImportDatas
            .MdiParent = Me
            ' Every item that InitImportColl builds has ImportFlag True; ImportAlls is left False.
            .ImportColl = InitImportColl()
            .ImportAlls = False
            ' Display the new form.
            AddHandler ObjImportDatas.Closed, AddressOf ImportDatas_Closed
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Same precondition as import: no open child. It passes the datas server's connection to the
    ''' new control form, so ObjDatasServer must already have been assigned by LoadDatas or
    ''' LoadDatasXml; if it is still Nothing, the constructor call throws, and this handler has no
    ''' Catch.
    ''' </summary>
    Private Sub TswCtrlDatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TswCtrlDatas.Click
        If MdiChildren.Length <> 0 Then
            MessageBox.Show("Vous devez fermer toutes fenêtres pour utiliser cette fonction !.", "Contrôle les Datas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        StatusBar.Panels("Status").Text = "Contrôle les datas..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ObjCtrlDatas = New CFCtrlDatas(ObjDatasServer.DatasOleDbConnection, False, False)

        ' Set the Parent Form of the Child window.
        m_ChildFormNumber += 1

        With ObjCtrlDatas
            .MdiParent = Me
            ' Nine checks from InitCtrlDatasColl, all flagged on.
            .ControleColl = InitCtrlDatasColl()

            ' Display the new form.
            AddHandler ObjCtrlDatas.Closed, AddressOf CtrlDatas_Closed
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Opens a preferences form while both strips are disabled; they stay disabled until
    ''' ObjPreferences_Closed runs. The form is a local instance, separate from the ObjPreferences
    ''' field used by the toolbar's preferences item, so closing it does not clear that field.
    ''' </summary>
    Private Sub TsOptDossiers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsOptDossiers.Click
        MenuStrip.Enabled = False
        ToolStrip.Enabled = False
        StatusBar.Panels("Status").Text = "Chargement des Préférences de dossiers..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        Dim ChildForm As New CFPreferences
        ' Make it a child of this MDI form before showing it.
        m_ChildFormNumber += 1

        ChildForm.MdiParent = Me
        ' Closed is the only place the strips are re-enabled, so this handler has to be attached
        ' before Show.
        AddHandler ChildForm.Closed, AddressOf ObjPreferences_Closed
        With ChildForm
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub


    ''' <summary>
    ''' Handles the Closed event of the local form made in TsOptDossiers_Click and re-enables what
    ''' that method disabled.
    ''' </summary>
    Private Sub ObjPreferences_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        MenuStrip.Enabled = True
        ToolStrip.Enabled = True
    End Sub

    ''' <summary>
    ''' Modal. Once it closes, its ShowMessageEcheance choice is written under the Licence\SELREVEL
    ''' registry key.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim ObjAbout As DorriRia.CFAbout

        ObjAbout = New DorriRia.CFAbout()
        ObjAbout.ShowDialog()

        CsRegistre.SetXRegBOOL(RegRootKey.LOCAL_MACHINE, "Licence" & "\" & "SELREVEL", "ShowMessageEcheance", ObjAbout.ShowMessageEcheance)
        ObjAbout = Nothing

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's Name; with Option Compare Text, the case labels match
    ''' regardless of letter case. Any exception from an opener is caught here and shown with the
    ''' item name. It skips that opener's own lines that reset the Status text and LED, so the LED
    ''' stays red after a failure.
    ''' </summary>
    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case "TsMateriel"
                    OpenMateriel()
                Case "TsClients"
                    OpenClients()
                Case "TsPreferences"
                    StatusBar.Panels("Status").Text = "Chargement des Préférences..."
                    StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
                    Application.DoEvents()

                    ' Create a new instance of the child form.
                    If ObjPreferences Is Nothing Then
                        ' Created and hooked only when the field is empty, so showing an existing
                        ' form again attaches no second Closed handler.
                        ObjPreferences = New CFPreferences
                        AddHandler ObjPreferences.Closed, AddressOf Preferences_Closed
                    End If

                    ' Make it a child of this MDI form before showing it.
                    With ObjPreferences
                        .MdiParent = Me
                        .StartPosition = FormStartPosition.WindowsDefaultLocation
                    End With

                    m_ChildFormNumber += 1

                    ObjPreferences.Show()

                    StatusBar.Panels("Status").Text = ""
                    StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
                Case "TsQuit"
                    Me.Close()
                Case "TsCatalogue"
                    OpenCatalogue()
                Case "TsSymboles"
                    OpenSymboles()
                Case "TsCadNorm"
                    OpenCadNorm()
                Case "TsLayerIsol"
                    OpenLayerIsol()
                Case "TsCalibrage"
                    OpenCalibrage()
                Case "TsElevation"
                    OpenElevation()
            End Select

        Catch ex As Exception
            MessageBox.Show("Erreur lors de chargement de : " & e.ClickedItem.Name & vbCrLf & vbCrLf & ex.Message, "ToolStrip_ItemClicked", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Reuses the open client form if there is one and hands it the datas server's current dataset
    ''' on every open, so a reused form is rebound each time. ObjDatasServer must be assigned before
    ''' this runs.
    ''' </summary>
    Private Sub OpenClients()
        StatusBar.Panels("Status").Text = "Chargement des Clients..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjClient Is Nothing Then
            ObjClient = New CFClient
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjClient.Closed, AddressOf Client_Closed
        End If

        With ObjClient
            .DataSet_Datas = ObjDatasServer.DataSetDatas
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Same reuse pattern. The catalogue dataset and tarif come from the catalogue server, which
    ''' only LoadDatas creates.
    ''' </summary>
    Private Sub OpenCatalogue()
        StatusBar.Panels("Status").Text = "Chargement des Catalogues..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjCatalogue Is Nothing Then
            ObjCatalogue = New CFCatalogue
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjCatalogue.Closed, AddressOf Catalogue_Closed
        End If
        With ObjCatalogue
            .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
            .Tarif = ObjCatalogueServer.Tarif
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Configures the CadNorm form as floating. Both licence branches give it the same AcDatas
    ''' CadNorm dataset; they differ in the declared data type, and only the OleDb branch passes a
    ''' database connection, taken from the datas server.
    ''' </summary>
    Private Sub OpenCadNorm()
        StatusBar.Panels("Status").Text = "Chargement des listes CadNorm..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjCadNorm Is Nothing Then
            ObjCadNorm = New CFCadNorm
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjCadNorm.Closed, AddressOf CadNorm_Closed
        End If
        With ObjCadNorm
            .FormShowMode = frmShowMode.CRTE_FormFloat
            If m_TypeLicence = TypeLicence.CRTE_TechLicence Then
                .DataType = sTypeDatas.Xml
                ' Same dataset as in the OleDb branch; only DataType tells the form that the data
                ' is XML.
                .DataSetDb = ObjAcDatasServer.DataSetCadNorm
            Else
                .DataType = sTypeDatas.OleDb
                .DataSetDb = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjDatasServer.Connection
            End If

            ' Default layer prefix from the registry, empty when unset; the drawing prefix is
            ' always emptied here.
            .DefaultPreFixLayer = CsRegistre.GetRegSZ(RegRootKey.LOCAL_MACHINE, "SSCADNORM", "DefaultPreFixLayer", String.Empty, False)
            .DwgPreFixLayer = String.Empty
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
        End With

        m_ChildFormNumber += 1

        ObjCadNorm.Show()

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Same shape as OpenCadNorm: the isolation list and CadNorm datasets come from the AcDatas
    ''' server in both branches, and only the OleDb branch adds the datas server's connection.
    ''' </summary>
    Private Sub OpenLayerIsol()
        StatusBar.Panels("Status").Text = "Chargement des listes d'isolation de calques..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjLayerIsol Is Nothing Then
            ObjLayerIsol = New CFLayerIsol
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjLayerIsol.Closed, AddressOf LayerIsol_Closed
        End If
        With ObjLayerIsol
            .FormShowMode = frmShowMode.CRTE_FormFloat
            If m_TypeLicence = TypeLicence.CRTE_TechLicence Then
                .DataType = sTypeDatas.Xml
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
            Else
                .DataType = sTypeDatas.OleDb
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjDatasServer.Connection
            End If
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
        End With

        m_ChildFormNumber += 1

        ObjLayerIsol.Show()

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' The materiel form works on the datas server's dataset and connection and also receives the
    ''' catalogue dataset and tarif. It can later ask for another tarif through LoadCatalogue, which
    ''' is handled below.
    ''' </summary>
    Private Sub OpenMateriel()
        StatusBar.Panels("Status").Text = "Chargement des listes Matériels..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjsMateriel Is Nothing Then
            ObjsMateriel = New CFsMateriel
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjsMateriel.Closed, AddressOf Materiel_Closed
        End If

        With ObjsMateriel
            .FormShowMode = frmShowMode.CRTE_FormFloat
            .DataSet_Datas = ObjDatasServer.DataSetDatas
            .DataConnection = ObjDatasServer.Connection
            .Tarif = ObjCatalogueServer.Tarif
            .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Reads the current CFC from the registry before anything else, so the value handed to the
    ''' form and the per-CFC subsection agree. Example: with no CurCFC value stored, CurCFC is SS_S
    ''' and the subsection is SSINSERT\SS_S.
    ''' </summary>
    Private Sub OpenSymboles()
        Dim CurCFC As String

        CurCFC = CsRegistre.GetRegSZ(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurCFC", "SS_S", False)
        Dim Reg_SectionData As String = "SSINSERT" & "\" & CurCFC
        CsRegistre.GetRegSZ(RegRootKey.LOCAL_MACHINE, Reg_SectionData, "CurMateriel", "GEBERIT PE", False)

        StatusBar.Panels("Status").Text = "Chargement des listes de Symboles..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjInsertSym Is Nothing Then
            ObjInsertSym = New CFInsertSym
            ' Its own binding context, as the host's window has: once the MDI form has one, Mono hands it to an MDI
            ' child without binding the child's fields (opened again, its folder field stayed empty: no symbol listed).
            ObjInsertSym.BindingContext = New BindingContext
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjInsertSym.Closed, AddressOf InsertSym_Closed
        End If

        ' The dataset and data sources are reassigned on every open, so a reused symbol form picks
        ' up the server objects that are current at this call.
        With ObjInsertSym
            .DataSet_Datas = ObjPinsertServer.DataSetPinsert
            .DataSource = ObjPinsertServer.Connection.DataSource

            .DataSet_CadNorm = ObjAcDatasServer.DataSetCadNorm
            .Tarif = ObjCatalogueServer.Tarif

            .DataSourceCatalogue = ObjCatalogueServer.Connection.DataSource
            .CFC = CurCFC
            ' Vue and ShowMode come from stored DWORDs with enum defaults. CType on an enum does
            ' not check the number, so a stored value outside the enum passes through as is.
            .Vue = CType(CsRegistre.GetRegDWORD(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurVue", TypeView.Symbole, False), TypeView)
            .ShowMode = CType(CsRegistre.GetRegDWORD(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "OptFloatWindow", ShowModes.CRTE_Modeless, False), ShowModes)
            .FormShowMode = frmShowMode.CRTE_FormFloat
            ' The form receives this MDI window's handle.
            .HandleDoc = Me.Handle
            ' Initial layer list. The form can refresh it later through the LayersList event,
            ' which rebuilds it from the same call.
            .LayerColl = CsAwPinsert.LstLayers(False, False)
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            With ObjInsertSym
                ' This inner block acts on the same form and overrides the WindowsDefaultLocation
                ' set just above, so the symbol form opens centred on its parent.
                .StartPosition = FormStartPosition.CenterParent
                .Show()
            End With
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Refills, in place, the collection the form passes in: it is cleared first, then every layer
    ''' from the source OpenSymboles used is added, so the form sees the new list without any
    ''' reassignment.
    ''' </summary>
    Private Sub ObjInsertSym_LayersList(ByVal sender As Object, ByVal e As LayerColl) Handles ObjInsertSym.LayersList
        Dim ObjLayer As LayerItem
        e.Clear()
        For Each ObjLayer In CsAwPinsert.LstLayers(False, False)
            e.add(ObjLayer)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the contents of the form's CadNorm dataset with the AcDatas server's. If Merge
    ''' throws after Clear, the form's dataset is left empty and only a message is shown.
    ''' </summary>
    Private Sub ObjInsertSym_CadNormList(ByVal sender As Object, ByVal e As DsAcCadNorm) Handles ObjInsertSym.CadNormList
        Try
            ' Clear comes first because Merge alone only adds and updates rows, so rows gone from
            ' the server's dataset would otherwise linger in the form's copy.
            e.Clear()
            e.Merge(ObjAcDatasServer.DataSetCadNorm)

        Catch ex As Exception
            MessageBox.Show("Erreur lors de la mise à jour des Alias de Cadnorm !." & ControlChars.CrLf & ex.Message, "CadNormList", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The calibration form works on the AcDatas server's dataset and connection plus the catalogue
    ''' data; its saves come back through ObjCalibrage_DataUpdated.
    ''' </summary>
    Private Sub OpenCalibrage()
        StatusBar.Panels("Status").Text = "Chargement des Calibrages..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjCalibrage Is Nothing Then
            ObjCalibrage = New CFAwCalibrage
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjCalibrage.Closed, AddressOf Calibrage_Closed
        End If

        With ObjCalibrage
            .FormShowMode = frmShowMode.CRTE_FormFloat
            .DataSet_Datas = ObjAcDatasServer.DataSetDatas
            .DataConnection = ObjAcDatasServer.Connection
            .Tarif = ObjCatalogueServer.Tarif
            .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' The elevation form gets only the AcDatas dataset, with no connection or catalogue; its saves
    ''' come back through ObjElevation_DataUpdated.
    ''' </summary>
    Private Sub OpenElevation()
        StatusBar.Panels("Status").Text = "Chargement des Elevations..."
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        Application.DoEvents()

        ' Create a new instance of the child form.
        If ObjElevation Is Nothing Then
            ObjElevation = New CFAwElevation
            ' Make it a child of this MDI form before showing it.
            AddHandler ObjElevation.Closed, AddressOf Elevation_Closed
        End If

        With ObjElevation
            .FormShowMode = frmShowMode.CRTE_FormFloat
            .DataSet_Datas = ObjAcDatasServer.DataSetDatas

            .MdiParent = Me
            .StartPosition = FormStartPosition.WindowsDefaultLocation
            m_ChildFormNumber += 1
            .Show()
        End With

        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime

    End Sub

    ''' <summary>
    ''' Clearing the field makes the next OpenSymboles build a new form with a new binding context.
    ''' </summary>
    Private Sub InsertSym_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjInsertSym = Nothing
    End Sub

    ''' <summary>
    ''' Shared, so it can use only registry constants. Only a user close resets the stored
    ''' selection: CurCFC goes back to the same default OpenSymboles falls back to, and the
    ''' material, type and symbol type are emptied, so the next open starts from that default. Other
    ''' close reasons, such as the MDI parent or the application closing, keep the stored values.
    ''' </summary>
    Private Shared Sub ObjInsertSym_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles ObjInsertSym.FormClosing
        Select Case e.CloseReason
            Case CloseReason.None
                Exit Sub
            Case CloseReason.UserClosing
                CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurCFC", "SS_S", False)
                CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurMateriel", String.Empty, False)
                CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurType", String.Empty, False)
                CsRegistre.SetRegSZ(RegRootKey.LOCAL_MACHINE, REG_SECTION_INSERTSYM, "CurTypeSymbole", String.Empty, False)
        End Select

    End Sub

    Private Sub Materiel_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjsMateriel = Nothing
    End Sub

    Private Sub Client_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjClient = Nothing
    End Sub

    Private Sub Preferences_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjPreferences = Nothing
    End Sub

    Private Sub Catalogue_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjCatalogue = Nothing
    End Sub

    Private Sub ImportDatas_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjImportDatas = Nothing
    End Sub

    ''' <summary>
    ''' Resets the field only when the closing form is still found among the MDI children; otherwise
    ''' ObjCtrlDatas keeps its reference. The cast throws if sender is not a CFCtrlDatas.
    ''' </summary>
    Private Sub CtrlDatas_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ObjfrmCtrlDatas As CFCtrlDatas = CType(sender, CFCtrlDatas)
        If (Me.MdiChildren.Contains(ObjfrmCtrlDatas)) Then
            ObjCtrlDatas = Nothing
        End If
    End Sub

    Private Sub CadNorm_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjCadNorm = Nothing
    End Sub

    Private Sub LayerIsol_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjLayerIsol = Nothing
    End Sub

    Private Sub Calibrage_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjCalibrage = Nothing
    End Sub

    Private Sub Elevation_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjElevation = Nothing
    End Sub


    ''' <summary>
    ''' Dynamic block lists are not served in this window, so every request only shows a notice and
    ''' leaves e untouched.
    ''' </summary>
    Private Sub ObjInsertSym_DynBlockList(ByVal sender As Object, ByVal e As JalteLio.DynBlockListEventArgs) Handles ObjInsertSym.DynBlockList
        MessageBox.Show("Pas disponible en mode Windows !.")
    End Sub

    ''' <summary>
    ''' Only the first selected file is considered. Its extension is lowercased, so .DWG and .dwg
    ''' both open through the shell's file association. An empty selection makes the index throw,
    ''' and the Catch shows that message.
    ''' </summary>
    Private Sub ObjInsertSym_OpenDwg(ByVal sender As Object, ByVal e As CFInsertSym.DwgExplorerEventArgs) Handles ObjInsertSym.OpenDwg
        Try
            Dim FicInfo As IO.FileInfo

            FicInfo = e.ItemsSelected(0)
            If FicInfo.Extension.ToLower = ".dwg" Then
                Diagnostics.Process.Start(FicInfo.FullName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Ouvrir le Fichier", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ObjCadNorm_GetDwgVariable(ByVal sender As Object, ByVal Value As String) Handles ObjCadNorm.GetDwgVariable

    End Sub

    Private Sub ObjCadNorm_SetDwgVariable(ByVal sender As Object, ByVal Value As String) Handles ObjCadNorm.SetDwgVariable

    End Sub

    ''' <summary>
    ''' One handler for the three forms that show catalogue data. It refills the catalogue server
    ''' for the requested tarif and, if that fails, returns and leaves every form as it was.
    ''' Otherwise it matches the sender's Name (case-insensitive under Option Compare Text) and
    ''' reassigns only that form; the other two keep the references they already hold. Example:
    ''' CFsMateriel asks for tarif T, FillDatas succeeds, and only ObjsMateriel is given the
    ''' catalogue dataset and T as its tarif.
    ''' </summary>
    Private Sub ObjCatalogue_LoadCatalogue(ByVal sender As Object, ByVal e As LoadCatalogueEndEventArgs) Handles ObjCatalogue.LoadCatalogue, ObjCalibrage.LoadCatalogue, ObjsMateriel.LoadCatalogue
        Dim frmSender As Form = CType(sender, Form)

        If Not ObjCatalogueServer.FillDatas(e.TarifName, False, False) Then Return

        Select Case frmSender.Name
            Case "CFCatalogue"
                With ObjCatalogue
                    .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                    .Tarif = ObjCatalogueServer.Tarif
                End With

            Case "CFsMateriel"
                With ObjsMateriel
                    .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                    .Tarif = ObjCatalogueServer.Tarif
                End With

            Case "CFAwCalibrage"
                With ObjCalibrage
                    .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                    .Tarif = ObjCatalogueServer.Tarif
                End With

        End Select

    End Sub

    ''' <summary>
    ''' Reports load progress from both the datas and catalogue servers with a green fill. An
    ''' InitValue report resets the bar to 0, sets the new range and shows the message; any other
    ''' report only moves the value. Exceptions while setting the bar are ignored, so a bad value
    ''' never stops the load, and Refresh repaints the status bar at once.
    ''' </summary>
    Private Sub ObjDatasServer_Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs) _
        Handles ObjDatasServer.Progress, ObjCatalogueServer.Progress
        Dim PB As Infragistics.Win.UltraWinStatusBar.ProgressBarInfo
        Dim AP As Infragistics.Win.AppearanceBase

        ' The style and green fill are reapplied on every report, because InitRowsUpdate paints
        ' the same bar red.
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        AP = StatusBar.Panels("ProgressBar").ProgressBarInfo.FillAppearance
        AP.BackColor = Color.FromArgb(0, 192, 0)
        AP.BackColor2 = Color.FromArgb(192, 255, 192)
        AP.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75

        Try
            PB = StatusBar.Panels("ProgressBar").ProgressBarInfo
            If e.InitValue Then
                PB.Value = 0
                PB.Minimum = e.Min
                PB.Maximum = e.Max
                StatusBar.Panels("Status").Text = e.Message
            Else
                PB.Value = e.Value
            End If
        Catch ex As Exception

        End Try

        StatusBar.Refresh()
    End Sub

    ''' <summary>
    ''' Same protocol as the Progress handler but painted red, for the datas server's row update
    ''' phase; RowUpdated then moves the bar within the range set here.
    ''' </summary>
    Private Sub ObjDatasServer_InitRowsUpdate(ByVal sender As Object, ByVal e As DataServerProgressEventArgs) Handles ObjDatasServer.InitRowsUpdate
        Dim PB As Infragistics.Win.UltraWinStatusBar.ProgressBarInfo
        Dim AP As Infragistics.Win.AppearanceBase

        AP = StatusBar.Panels("ProgressBar").ProgressBarInfo.FillAppearance
        ' The red fill marks the update phase; the next Progress report turns it back to green.
        AP.BackColor = Color.FromArgb(192, 0, 0)
        AP.BackColor2 = Color.FromArgb(255, 192, 192)
        AP.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop75

        StatusBar.Panels("ProgressBar").ProgressBarInfo.Style = Infragistics.Win.UltraWinProgressBar.ProgressBarStyle.Continuous
        Try
            PB = StatusBar.Panels("ProgressBar").ProgressBarInfo
            If e.InitValue Then
                PB.Value = 0
                PB.Minimum = e.Min
                PB.Maximum = e.Max
                StatusBar.Panels("Status").Text = e.Message
            Else
                PB.Value = e.Value
            End If
        Catch ex As Exception
        End Try

        StatusBar.Refresh()

    End Sub

    ''' <summary>
    ''' Moves the bar only while the count is below Maximum. Example: with Maximum 100, counts 1 to
    ''' 99 are shown, and a count of 100 or more leaves the bar at its last value.
    ''' </summary>
    Private Sub ObjDatasServer_RowUpdated(ByVal RowsUpdated As Integer) Handles ObjDatasServer.RowUpdated
        If RowsUpdated < StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum Then _
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = RowsUpdated
        StatusBar.Refresh()
    End Sub

    ''' <summary>
    ''' Shows load messages only when no child window is open, so loads started from a child, such
    ''' as a catalogue refill, neither overwrite the status nor pump messages with DoEvents.
    ''' </summary>
    Private Sub ObjDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjDatasServer.DataLoad, ObjCatalogueServer.DataLoad
        If Me.MdiChildren.Length = 0 Then
            StatusBar.Panels("Status").Text = MsgLoading
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Fills each shared server in a fixed order: datas, pinsert, AcDatas, then catalogue. The
    ''' first three are filled only if their database is valid, and each one filled overwrites
    ''' CnData and the title. The catalogue branch always runs, because the server is created just
    ''' before it, so a call that raises no exception returns True; after an exception the result is
    ''' whatever was already assigned, and a message box reports the error. Finally always restores
    ''' the LED and clears the status.
    ''' </summary>
    Private Function LoadDatas() As Boolean
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des données..."
        Application.DoEvents()
        Try
            ' The shared server instance is taken only the first time; later calls reuse the
            ' field.
            If ObjDatasServer Is Nothing Then ObjDatasServer = CsDatasOleDbServer.SharedDatasServer

            If ObjDatasServer.DataBaseIsValid Then
                With ObjDatasServer
                    .FillDatas(True, False)
                    ' CnData is overwritten again by each later valid server.
                    CnData = .Connection

                    Me.Text = ObjDatasServer.Connection.DataSource & ""

                End With
                LoadDatas = True
            End If

            If ObjPinsertServer Is Nothing Then ObjPinsertServer = CsPinsertOleDbServer.SharedPinsertServer
            If ObjPinsertServer.DataBaseIsValid Then
                With ObjPinsertServer
                    .FillDatas(True, False)
                    CnData = .Connection

                    Me.Text = ObjDatasServer.Connection.DataSource & ""

                End With
            End If

            If ObjAcDatasServer Is Nothing Then ObjAcDatasServer = CsAcDatasOleDbServer.SharedAcDatasServer
            If ObjAcDatasServer.DataBaseIsValid Then
                With ObjAcDatasServer
                    .FillAllDatas(True)
                    CnData = .Connection

                    Me.Text = ObjAcDatasServer.Connection.DataSource & ""

                End With
                LoadDatas = True
            End If

            ' Unlike the other three, the catalogue server is constructed here rather than taken
            ' from a shared instance.
            If ObjCatalogueServer Is Nothing Then ObjCatalogueServer = New CsCatalogueOleDbServer(False, True)

            If Not ObjCatalogueServer Is Nothing Then
                With ObjCatalogueServer
                    ' The tarif is read before the fill.
                    m_Tarif = .Tarif
                    .FillDatas(True, False)
                    CnCatalogue = .Connection
                    m_TblListCatalogue = .TblListCatalogue
                End With
                LoadDatas = True
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & ControlChars.CrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = ""

        End Try


    End Function

    ''' <summary>
    ''' XML-only load for the technical licence. It only takes the shared datas and AcDatas servers
    ''' and fills nothing itself. It returns True only when the CadNorm, LyConvert and LyIsol load
    ''' flags are all set; And evaluates all three properties. The pinsert and catalogue servers
    ''' stay Nothing on this path.
    ''' </summary>
    Private Function LoadDatasXml() As Boolean
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        StatusBar.Panels("Status").Text = "Veuillez patienter, chargement des données..."
        Application.DoEvents()
        Try
            If ObjDatasServer Is Nothing Then ObjDatasServer = CsDatasOleDbServer.SharedDatasServer
            If ObjAcDatasServer Is Nothing Then ObjAcDatasServer = CsAcDatasOleDbServer.SharedAcDatasServer

            If ObjAcDatasServer.DatasAcCadNormLoaded And ObjAcDatasServer.DatasAcLyConvertLoaded And ObjAcDatasServer.DatasAcLyIsolLoaded Then
                LoadDatasXml = True
            End If

        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & ControlChars.CrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
            StatusBar.Panels("Status").Text = ""

        End Try


    End Function

    ''' <summary>
    ''' Save round trip for the materiel form. The form's changes are merged into the datas server's
    ''' dataset, the materiel tables are written, and the added, deleted and modified counts go back
    ''' to the form through e and onto the status panels. A ConstraintException shows a message and
    ''' calls ControlConstraints but does not set e.UpdateError, so the form sees whatever value e
    ''' already held; any other exception sets it True.
    ''' </summary>
    Private Sub ObjsMateriel_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjsMateriel.DataUpdated
        Try
            ' The merge must come first, because UpdateMaterielDatas writes from the server's
            ' dataset, not from e.
            ObjDatasServer.DataSetDatas.Merge(e.DataSetChange)

            Dim ObjStatus As UpdateDataEndStatus = ObjDatasServer.UpdateMaterielDatas()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des listes Matériels !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Fichier des listes Matériels enregistré(s)..."
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes Matériels !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjDatasServer.ControlConstraints()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes Matériels !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Same round trip as the materiel save, through UpdatesComDatas on the datas server.
    ''' </summary>
    Private Sub ObjClient_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjClient.DataUpdated
        Try
            ObjDatasServer.DataSetDatas.Merge(e.DataSetChange)
            Dim ObjStatus As UpdateDataEndStatus = ObjDatasServer.UpdatesComDatas()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Clients !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Fichier des Clients enregistré(s)..."
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Clients !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjDatasServer.ControlConstraints()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Clients !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Catalogue saves have no constraint branch. Any failure shows a message and sets
    ''' e.UpdateError.
    ''' </summary>
    Private Sub ObjCatalogue_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjCatalogue.DataUpdated
        Try
            ' The form's changes enter the catalogue server's dataset before UpdateCatalogue
            ' writes it.
            ObjCatalogueServer.DataSetCatalogue.Merge(e.DataSetChange)
            Dim ObjStatus As UpdateDataEndStatus = ObjCatalogueServer.UpdateCatalogue()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Catalogues !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Catalogue(s) enregistré(s)..."
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Same round trip for the symbol form, against the pinsert server and its UpdateAllsDatas.
    ''' </summary>
    Private Sub ObjInsertSym_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjInsertSym.DataUpdated
        Try
            ObjPinsertServer.DataSetPinsert.Merge(e.DataSetChange)
            Dim ObjStatus As UpdateDataEndStatus = ObjPinsertServer.UpdateAllsDatas()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Listes de symboles !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Fichier des Listes de symboles enregistrée(s)..."
            End If
            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de symboles !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjPinsertServer.ControlConstraints()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de symboles !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Calibration saves go to the AcDatas server; on a constraint error, ControlConstraints is
    ''' given that server's datas dataset.
    ''' </summary>
    Private Sub ObjCalibrage_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjCalibrage.DataUpdated
        Try
            ObjAcDatasServer.DataSetDatas.Merge(e.DataSetChange)
            Dim ObjStatus As UpdateDataEndStatus = ObjAcDatasServer.Update_Prp_Calibrage()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Calibrages !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Fichier des Calibrages enregistré(s)..."
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Calibrages !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetDatas)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Calibrages !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Elevation saves follow the calibration pattern, using Update_Prp_Elevation.
    ''' </summary>
    Private Sub ObjElevation_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjElevation.DataUpdated
        Try
            ObjAcDatasServer.DataSetDatas.Merge(e.DataSetChange)
            Dim ObjStatus As UpdateDataEndStatus = ObjAcDatasServer.Update_Prp_Elevation()
            If ObjStatus.UpdateError Then
                e.UpdateError = True
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des Elevations !."
            Else
                e.UpdateError = False
                StatusBar.Panels("Status").Text = "Fichier des Elevations enregistré(s)..."
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Elevations !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetDatas)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Elevations !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the merge and write by the server's DataType, not the form's. For None, or any type
    ''' not listed, ObjStatus stays Nothing, reading UpdateError throws, and the general Catch shows
    ''' a message and sets e.UpdateError. Unlike the other saves, no Status text is written on
    ''' success or failure.
    ''' </summary>
    Private Sub ObjCadNorm_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjCadNorm.DataUpdated
        Dim ObjStatus As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.OleDb
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    ObjStatus = ObjAcDatasServer.UpdateDb_CadNorm()
                Case sTypeDatas.Xml
                    ObjAcDatasServer.DataSetCadNorm.Merge(e.DataSetChange)
                    ObjStatus = ObjAcDatasServer.UpdateXml_CadNorm()
                Case sTypeDatas.None
            End Select

            If ObjStatus.UpdateError Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetCadNorm)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de CadNorm !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try
    End Sub

    ''' <summary>
    ''' Same dispatch as the CadNorm save, for the layer isolation dataset, with UpdateDb_LyIsol or
    ''' UpdateXml_LyIsol.
    ''' </summary>
    Private Sub ObjLayerIsol_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjLayerIsol.DataUpdated
        Dim ObjStatus As UpdateDataEndStatus = Nothing
        Try
            Select Case ObjAcDatasServer.DataType
                Case sTypeDatas.OleDb
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    ObjStatus = ObjAcDatasServer.UpdateDb_LyIsol()
                Case sTypeDatas.Xml
                    ObjAcDatasServer.DataSetLyIsol.Merge(e.DataSetChange)
                    ObjStatus = ObjAcDatasServer.UpdateXml_LyIsol()
                Case sTypeDatas.None

            End Select
            If ObjStatus.UpdateError Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If

            e.DatasAdded = ObjStatus.DatasAdded
            e.DatasDeleted = ObjStatus.DatasDeleted
            e.DatasModified = ObjStatus.DatasModified

            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjAcDatasServer.ControlConstraints(ObjAcDatasServer.DataSetLyIsol)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes de LayerIsol !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.UpdateError = True
        End Try

    End Sub

    ''' <summary>
    ''' Builds the six import items handed to the import form: Client, ApPreferences, Materiel,
    ''' Devis, Lettre and Permis, each with ImportFlag True and the same message title. A new
    ''' ImportItem is made before each Add, so every entry is a separate object.
    ''' </summary>
    Private Function InitImportColl() As ImportColl
        Dim ObjImport As ImportItem = New ImportItem
        Dim ObjImportColl As ImportColl = New ImportColl

        With ObjImport
            .Key = "Client"
            .ImportName = "Client"
            .ImportDésignation = "Importation des Clients"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Clients"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)


        ObjImport = New ImportItem
        With ObjImport
            .Key = "ApPreferences"
            .ImportName = "ApPreferences"
            .ImportDésignation = "Importation des Preferences de l'application"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Preferences de l'application"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)

        ObjImport = New ImportItem
        With ObjImport
            .Key = "Materiel"
            .ImportName = "Materiel"
            .ImportDésignation = "Importation des Materiels"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Materiels"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)

        ObjImport = New ImportItem
        With ObjImport
            .Key = "Devis"
            .ImportName = "Devis"
            .ImportDésignation = "Importation des Devis"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Devis"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)

        ObjImport = New ImportItem
        With ObjImport
            .Key = "Lettre"
            .ImportName = "Lettre"
            .ImportDésignation = "Importation des Lettres d'accompagnement"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Lettres d'accompagnement"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)

        ObjImport = New ImportItem
        With ObjImport
            .Key = "Permis"
            .ImportName = "Permis"
            .ImportDésignation = "Importation des Permis de circulation"
            .ImportFlag = True

            .MsgTitle = "Importe les données Materiel/Devis"
            .MsgItem = "Importation des Permis de circulation"
            .MsgSubItem = ""

        End With
        ObjImportColl.Add(ObjImport)

        InitImportColl = ObjImportColl

    End Function

    ''' <summary>
    ''' Builds the nine checks for the data control form, each with ControleFlag True. Keys are not
    ''' always equal to names: the material item has key Materiel but name Matériel, and one key
    ''' contains a space.
    ''' </summary>
    Private Function InitCtrlDatasColl() As ControleColl
        Dim ObjControle As ControleItem = New ControleItem
        Dim ObjControleColl As ControleColl = New ControleColl

        With ObjControle
            .Key = "Client"
            .ControleName = "Client"
            .ControleDésignation = "Contrôle le fichier Clients"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "CContrôle le fichier Clients"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "Materiel"
            .ControleName = "Matériel"
            .ControleDésignation = "Contrôle les Sorties de Matériels"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les Sorties de Matériels"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "Gestion Symbole"
            .ControleName = "Gestion Symbole"
            .ControleDésignation = "Contrôle la gestion de Symboles"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle la gestion de Symboles"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "CadNorm"
            .ControleName = "CadNorm"
            .ControleDésignation = "Contrôle les listes de CadNorm"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les listes de CadNorm"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "CadNorm_LyConvert"
            .ControleName = "CadNorm_LyConvert"
            .ControleDésignation = "Contrôle les listes de CadNorm_LyConvert"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les listes de CadNorm_LyConvert"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "LayersIsol"
            .ControleName = "LayersIsol"
            .ControleDésignation = "Contrôle les listes de LayersIsol"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les listes de LayersIsol"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "PrpObjets"
            .ControleName = "PrpObjets"
            .ControleDésignation = "Contrôle les propriétés d'Objets"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les les propriétés d'Objets"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "InsReference"
            .ControleName = "InsReference"
            .ControleDésignation = "Contrôle les références de Symboles"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les références de Symboles"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        ObjControle = New ControleItem
        With ObjControle
            .Key = "Cotes"
            .ControleName = "Cotes"
            .ControleDésignation = "Contrôle les Cotes"
            .ControleFlag = True

            .MsgTitle = "Contrôle les données"
            .MsgItem = "Contrôle les Cotes"
            .MsgSubItem = ""

        End With
        ObjControleColl.Add(ObjControle)

        InitCtrlDatasColl = ObjControleColl

    End Function

    ''' <summary>
    ''' Saves the materiel tables straight from the datas server's dataset, without a child form.
    ''' Row errors in sMat_Debitage only trigger a notice; the save runs anyway. Counts go only to
    ''' the status panels, since there are no event args to report them to.
    ''' </summary>
    Private Sub UpdateDatasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateDatasToolStripMenuItem.Click
        Try
            If ObjDatasServer.DataSetDatas.sMat_Debitage.HasErrors Then
                MessageBox.Show("Erreur Datas !.", "Update Debitage", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Dim ObjStatus As UpdateDataEndStatus = ObjDatasServer.UpdateMaterielDatas()
            If ObjStatus.UpdateError Then
                StatusBar.Panels("Status").Text = "Erreur lors de l'enregistrement des listes Matériels !."
            Else
                StatusBar.Panels("Status").Text = "Fichier des listes Matériels enregistré(s)..."
            End If


            StatusBar.Panels("Updated").Text = ObjStatus.DatasModified.ToString
            StatusBar.Panels("Deleted").Text = ObjStatus.DatasDeleted.ToString
            StatusBar.Panels("Added").Text = ObjStatus.DatasAdded.ToString

        Catch ex As ConstraintException
            MessageBox.Show("Erreur lors de l'enregistrement des Listes Matériels !." & ControlChars.CrLf & ex.Message _
                            , "EnforceConstraints", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ObjDatasServer.ControlConstraints()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Listes Matériels !." & ControlChars.CrLf & ex.Message _
                            , "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
