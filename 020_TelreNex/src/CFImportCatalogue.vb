' Copies catalogue data from a source Access database into a target one and shows each step as a
' row in a status list view. When the form is shown it reads the paths and window size from the
' registry, checks the target and then the source through catalogue connections, and enables
' Import when the checks pass and the two paths differ. Import hands the connections, names and
' versions to a CsImportCatalogue, runs the tarif steps if that option is checked, then asks
' whether to save and runs the matching save steps. m_Item is the status row that SetSubItem
' writes to, m_StopImport is the stop flag tested between steps, and NbToUpdate and NbUpdated
' drive the save progress bar. The SetFlags methods switch the buttons for each phase.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Security
Imports System.Runtime.InteropServices
Imports MelviBex
Imports MelviBex.Objets.Catalogues
Imports System.Data.OleDb
Imports Infragistics.Win

''' <summary>
''' Dialog that keeps the paths, connections, versions and option collection for one import run,
''' from the moment it is shown until the import ends.
''' </summary>
Public Class CFImportCatalogue


    ''' <summary>
    ''' Must be set, or filled by InitNewImportColl, before the form is shown, because InitOptions
    ''' builds the option rows from it when the form appears.
    ''' </summary>
    Public Property ImportColl() As ImportColl
        Get
            Return m_ImportColl
        End Get
        Set(ByVal Value As ImportColl)
            m_ImportColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged to the import object when Import runs.
    ''' </summary>
    Public Property ImportAlls() As Boolean
        Get
            Return m_ImportAlls
        End Get
        Set(ByVal Value As Boolean)
            m_ImportAlls = Value
        End Set
    End Property

    ''' <summary>
    ''' A name set here before the form is shown wins over the registry, since GetRegValues reads
    ''' the registry only when the name is empty.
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

    Public Property DbSourceCatalogueOleDbConnection() As CsCatalogueOleDbConnection
        Get
            Return m_DbSourceCatalogueOleDbConnection
        End Get
        Set(ByVal Value As CsCatalogueOleDbConnection)
            m_DbSourceCatalogueOleDbConnection = Value
        End Set
    End Property

    Public Property DbCibleCatalogueOleDbConnection() As CsCatalogueOleDbConnection
        Get
            Return m_DbCibleCatalogueOleDbConnection
        End Get
        Set(ByVal Value As CsCatalogueOleDbConnection)
            m_DbCibleCatalogueOleDbConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled by ContrOleDbSource from the connection only when the source base is valid.
    ''' </summary>
    Public ReadOnly Property DbSourceVersion() As String
        Get
            Return m_DbSourceVersion
        End Get
    End Property

    Public ReadOnly Property DbCibleVersion() As String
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

    ''' <summary>
    ''' Same field as m_Item, the latest status row that SetItem and SetSubItem write to.
    ''' </summary>
    Public Property Item() As UltraWinListView.UltraListViewItem
        Get
            Return m_Item
        End Get

        Set(ByVal Value As UltraWinListView.UltraListViewItem)
            m_Item = Value
        End Set
    End Property

#Region " Member Variables "


    Private m_DsSource As New DataSet
    Private m_DbSourceName As String
    Private m_DbCibleName As String

    Private m_DbSourceVersion As String
    Private m_DbCibleVersion As String
    Private m_DbSourceCatalogueOleDbConnection As CsCatalogueOleDbConnection
    Private m_DbCibleCatalogueOleDbConnection As CsCatalogueOleDbConnection

    ''' <summary>
    ''' Holds the result of each tarif import step. It is cleared at the start of ImportTarifs and
    ''' looked up by key in UpdateTarifs.
    ''' </summary>
    Private m_ImportStatusColl As New ImportStatusColl
    Private m_ImportStatusItem As ImportStatusItem

    Private m_ImportColl As ImportColl
    Private m_ImportAlls As Boolean
    ''' <summary>
    ''' Result of the last base check, shared by the Shown handler, CtrlBaseSource and
    ''' CtrlBaseCible.
    ''' </summary>
    Private m_iResult As ImportDataResult
    ''' <summary>
    ''' Set by the Stop button. The status helpers call Application.DoEvents, so the click can be
    ''' handled while an import is running, and each step tests this flag before it starts.
    ''' </summary>
    Private m_StopImport As Boolean

    Private m_Item As UltraWinListView.UltraListViewItem
    ''' <summary>
    ''' Rebuilt by every AddItem call, sized from the list view's sub item columns.
    ''' </summary>
    Private m_SubItemArray() As UltraWinListView.UltraListViewSubItem

    ''' <summary>
    ''' True once ImportTarifs returns. Import runs the save steps only when it is set.
    ''' </summary>
    Private gResultUpdateTarif As Boolean
    ''' <summary>
    ''' Per-table save results that UpdateTarifs ANDs together. They are fields, so a step skipped
    ''' in one run keeps the value from the previous run.
    ''' </summary>
    Private iResultUpdateTarif As Boolean
    Private iResultUpdateTexte As Boolean
    Private iResultUpdatePrix As Boolean
    Private iResultUpdateUnité As Boolean
    Private iResultUpdateDimension As Boolean
    Private iResultUpdateTabelles As Boolean
    Private iResultUpdateSettings As Boolean

    ''' <summary>
    ''' NbToUpdate counts the import steps SetImportItem accepted and becomes the save bar's
    ''' maximum. NbUpdated counts save steps and becomes its value.
    ''' </summary>
    Private NbToUpdate As Integer
    Private NbUpdated As Integer

#End Region

#Region " Access Methodes "

    ''' <summary>
    ''' Created on the first Import and reused after that, so the Stop button can reach it. Its
    ''' StartImport, DataRowAdd and EndImport events drive the progress bar and the row counters.
    ''' </summary>
    Private WithEvents ImportObj As CsImportCatalogue

#End Region

    ''' <summary>
    ''' Stores a path only when that file exists, and also copies the text box into the matching
    ''' name field. The window size is always stored.
    ''' </summary>
    Private Sub SetRegValues()

        If System.IO.File.Exists(ChpDataSource.Text) Then
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "CatalogueSource", ChpDataSource.Text, False)
            m_DbSourceName = ChpDataSource.Text
        End If

        If System.IO.File.Exists(ChpDataCible.Text) Then
            CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "CatalogueCible", ChpDataCible.Text, False)
            m_DbCibleName = ChpDataCible.Text
        End If

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "Width", Me.Width, False)

    End Sub

    ''' <summary>
    ''' Width and height default to 300. A name left empty is read from the registry, whose default
    ''' is a file in the second entry of the catalogue path array.
    ''' </summary>
    Private Sub GetRegValues()

        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "Height", 300, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "Width", 300, False)

        If m_DbSourceName = "" Then m_DbSourceName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "CatalogueSource", CsFileFolder.AddDirSep(CsFileFolder.GetCataloguePath()(1)) & "SSCVSE.accdb", False)
        If m_DbCibleName = "" Then m_DbCibleName = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSIMPORTCATALOGUE", "CatalogueCible", CsFileFolder.AddDirSep(CsFileFolder.GetCataloguePath()(1)) & "SSAcUSER.accdb", False)

        ChpDataSource.Text = m_DbSourceName
        ChpDataCible.Text = m_DbCibleName

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Order matters. The registry values must load before the checks use the names, and the target
    ''' is checked first. The source is checked only if its name is not empty, so an empty source
    ''' leaves m_iResult at the target's result.
    ''' </summary>
    Private Sub CFdlgImport_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        GetRegValues()
        InitOptions()

        ItemsClear()
        LvwStatus.Enabled = True
        ' Import is moved onto Stop's position, so the two buttons share one spot and the SetFlags
        ' methods switch between them through Visible.
        Me.BtnImport.Location = Me.BtnStop.Location
        LvwStatus.SubItemColumns("Status").Width = 75
        ' The main column takes the form width minus the three sub columns and a fixed margin. For
        ' example, width 800 with Status 75, NbItems 100 and NbAdd 100 gives 800-75-100-100-35 =
        ' 490.
        LvwStatus.MainColumn.Width = Me.Width - LvwStatus.SubItemColumns("Status").Width - LvwStatus.SubItemColumns("NbItems").Width - LvwStatus.SubItemColumns("NbAdd").Width - 35

        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()

        ' ContrOleDbCible adds its own status rows. On an invalid base it returns NotDataCible
        ' without marking the row.
        m_iResult = ContrOleDbCible()

        Me.ProgressBar.Value = 33
        Me.ProgressBar.Refresh()

        If m_iResult = ImportDataResult.Success Then

            If Not m_DbSourceName = "" Then

                m_iResult = ContrOleDbSource()

                Me.ProgressBar.Value = 66
                Me.ProgressBar.Refresh()

                If Not m_iResult = ImportDataResult.Success Then

                    SetFlagsGetDbSource(True)
                    ' SetSubItem acts on the last row added, here the failed check row.
                    SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
                End If
            End If
        Else

            SetFlagsGetDbSource(True)
            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
        End If

        ' Added after the checks, so the results below are written to this row and not to a check
        ' row.
        AddItem("Contrôle les bases de donnés", "En Cours", Me.ImageList.Images("Ctrl_0"))

        ' Under Option Compare Text this = is case-insensitive, so two paths that differ only in
        ' letter case count as the same base.
        If m_DbCibleName = m_DbSourceName Then

            System.Windows.Forms.MessageBox.Show("La Base de donnée source ne peut pas être la même que la Cible !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
            SetFlagsGetDbSource(True)

            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()

        Else

            ' Holds the target result or, if the source was checked, the source result.
            If Not m_iResult = ImportDataResult.Success Then

                SetFlagsGetDbSource(True)
                SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))

                Me.ProgressBar.Value = 0
                Me.ProgressBar.Refresh()

            Else

                ' Both checks passed. Import is enabled and the paths are saved to the registry.
                SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
                SetFlagsImport(True)
                AddItem("Pressez Import ou Annuler", "En Cours", Me.ImageList.Images("Ctrl_0"))

                Me.ProgressBar.Value = 100
                SetRegValues()

                Me.ProgressBar.Refresh()
            End If
        End If

        Me.ProgressBar.Value = 100
        Me.ProgressBar.Refresh()

    End Sub


#Region " Status Listview "


#Region " Bouton Click "


    ''' <summary>
    ''' One handler serves all four buttons and picks the branch by the control's Name, so each
    ''' designer name must match the strings below.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnImport.Click, BtnOk.Click, BtnAnnuler.Click, BtnStop.Click

        ' CType throws if the sender is not an UltraButton, which holds for the four handled
        ' controls.
        Dim MyIdxBtn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Value = 0
        Me.ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)   'Gris sombre
        Me.ProgressBar.Refresh()

        Dim StrNameBtn As String = MyIdxBtn.Name

        Select Case StrNameBtn

            Case "BtnOk"


                SetRegValues()

                Me.Close()

            Case "BtnAnnuler"

                Me.Close()

            Case "BtnStop"

                ' Only raises the flags. The running import sees them at its next step check,
                ' which it reaches because the status helpers pump messages.
                m_StopImport = True
                If Not ImportObj Is Nothing Then ImportObj.StopImport = True

            Case "BtnImport"

                Tab.Tabs(0).Selected = True

                SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))

                ' After a stopped run, a new Import clears both stop flags and the status list
                ' before it starts again.
                If Me.m_StopImport Then

                    Me.m_StopImport = False
                    If Not Me.ImportObj Is Nothing Then Me.ImportObj.StopImport = False
                    Me.ItemsClear()

                End If

                Application.DoEvents()

                ' Image index 5 is taken by position in the image list, unlike the keyed images
                ' elsewhere.
                AddItem("Importation", "", CType(Me.ImageList.Images(5), Bitmap))

                ' Runs with ShowMessage True, so exceptions are shown in a message box.
                Dim iResult As ImportDataResult = Me.Import(m_ImportColl, True)

                If Me.m_StopImport Then

                    SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
                    AddItem("Importation Stoppé", "", Me.ImageList.Images("Ctrl_Stop"))

                    SetFlagsGetDbSource(True)

                    BtnImport.Enabled = True

                Else

                    AddItem("Importation Terminé", "", Me.ImageList.Images("Ctrl_Info"))

                    ' ErrorDbIdems comes from identical source and target names. ErrorImport comes
                    ' from an exception inside Import.
                    Select Case iResult

                        Case ImportDataResult.Success

                            ' After a successful run only OK stays enabled, and OK saves the
                            ' paths.
                            SetEndImport()

                        Case ImportDataResult.ErrorDbIdems

                            SetFlagsGetDbSource(True)

                        Case ImportDataResult.ErrorImport

                            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
                            Me.SetFlagsImport(True)

                    End Select

                End If

        End Select

        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Maximum = 100
        Me.ProgressBar.Value = 0
        Me.ProgressBar.FillAppearance.BackColor = Color.FromArgb(64, 64, 64)   'Gris sombre
        Me.ProgressBar.Refresh()

        ' Runs for every button but Import, whose branches above set the buttons, and sets
        ' Import, OK and Annuler enabled again.
        If Not StrNameBtn = "BtnImport" Then Me.SetFlagsImport(True)

    End Sub


#End Region

#Region " Base Cible "

    ''' <summary>
    ''' Opens the new-catalogue dialog preset to create a catalogue only. On OK the created base
    ''' becomes the target, its path is stored and it is checked like a picked file.
    ''' </summary>
    Private Sub BtnNewCatalogue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewCatalogue.Click

        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()

        Dim mCancel As Boolean

        AddItem("Création d'une base de donnée Catalogue SELREVEL...", "En Cours", Me.ImageList.Images("Ctrl_0"))

        Dim CFNewCatalogue As New CFNewCatalogue

        With CFNewCatalogue

            .TypeNewCatalogue = TypeCatalogue.Catalogue
            .CreatedOnlyCatalogue = True
            .CreatedOnlyCatalogueEnabled = False

            .ShowDialog()

            If CFNewCatalogue.DialogResult = Windows.Forms.DialogResult.OK Then

                m_DbCibleName = CFNewCatalogue.DataBaseName
                ChpDataCible.Text = m_DbCibleName
                ' Stores the path only if the new file exists on disk.
                SetRegValues()

            Else
                mCancel = True
            End If

        End With

        CFNewCatalogue = Nothing

        If mCancel Then

            ' Written to the latest row, here the creation row, because no other row was added
            ' after it.
            SetSubItem("Status", "Annulé", Me.ImageList.Images("Ctrl_1"))

        Else

            CtrlBaseCible()

            ' CtrlBaseCible has added its own rows by now, so this Terminé goes to its last row,
            ' for example the "Pressez Import" prompt.
            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))

        End If

    End Sub


    ''' <summary>
    ''' The dialog starts in the folder of the current source path, or in the data path when the box
    ''' is empty. A cancelled dialog keeps the old name, which is checked again all the same.
    ''' </summary>
    Private Sub BtnDatasource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDataSource.Click

        Dim DefDir As String = MelviBex.CsFileFolder.GetDataPath
        Dim ofd As New OpenFileDialog
        If Not ChpDataSource.Text = "" Then

            DefDir = System.IO.Path.GetDirectoryName(ChpDataSource.Text)

        Else

            DefDir = MelviBex.CsFileFolder.GetDataPath

        End If
        Dim Filter As String = "DataFile files (*.accdb)|*.accdb|All files (*.*)|*.*"

        Me.ItemsClear()
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()

        AddItem("Recherche une base de donnée Catalogue SELREVEL...", "En Cours", Me.ImageList.Images("Ctrl_0"))

        With ofd
            .InitialDirectory = DefDir
            .Filter = Filter
            .FilterIndex = 1
            .RestoreDirectory = True

            Dim Value As DialogResult = .ShowDialog

            ' The search row is marked done whether the user picked a file or cancelled.
            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))

            If Value = System.Windows.Forms.DialogResult.OK Then

                m_DbSourceName = .FileName

            End If


        End With

        ChpDataSource.Text = m_DbSourceName

        CtrlBaseSource()

    End Sub
    ''' <summary>
    ''' Checks the source and sets the buttons from the result. The same-name test is made first, so
    ''' identical paths give that message even when the base itself is valid.
    ''' </summary>
    Private Sub CtrlBaseSource()

        m_iResult = ContrOleDbSource()
        If m_iResult = ImportDataResult.Success Then

            Me.ProgressBar.Value = 50
            Me.ProgressBar.Refresh()

        Else

            System.Windows.Forms.MessageBox.Show("Base de donnée Invalide !.", "Recherche une Base de donnée SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Maps ContrOleDbSource's NotDataSource to ErrorDbSource, the value tested further
            ' down.
            m_iResult = ImportDataResult.ErrorDbSource
            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()

        End If

        AddItem("Contrôle les bases de donnés", "En Cours", Me.ImageList.Images("Ctrl_0"))

        If m_DbCibleName = m_DbSourceName Then

            System.Windows.Forms.MessageBox.Show("La Base de donnée source ne peut pas être la même que la Cible !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
            SetFlagsGetDbSource(True)

            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()

        Else

            If m_iResult = ImportDataResult.ErrorDbSource Then

                SetFlagsGetDbSource(True)
                SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))


                Me.ProgressBar.Value = 0
                Me.ProgressBar.Refresh()

            Else

                SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
                SetFlagsImport(True)
                AddItem("Pressez Import ou Annuler", "En Cours", Me.ImageList.Images("Ctrl_0"))

                Me.ProgressBar.Value = 100
                ' A valid, distinct source is saved to the registry at once.
                SetRegValues()

                Me.ProgressBar.Refresh()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the source picker for the target path, then calls CtrlBaseCible.
    ''' </summary>
    Private Sub BtnDataCible_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDataCible.Click

        Dim DefDir As String = MelviBex.CsFileFolder.GetDataPath
        Dim ofd As New OpenFileDialog
        If Not ChpDataCible.Text = "" Then

            DefDir = System.IO.Path.GetDirectoryName(ChpDataCible.Text)

        Else

            DefDir = MelviBex.CsFileFolder.GetDataPath

        End If
        Dim Filter As String = "Database files (*.accdb)|*.accdb|All files (*.*)|*.*"

        Me.ItemsClear()
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()
        AddItem("Recherche une base de donnée Catalogue SELREVEL...", "En Cours", Me.ImageList.Images("Ctrl_0"))

        With ofd
            .InitialDirectory = DefDir
            .Filter = Filter
            .FilterIndex = 1
            .RestoreDirectory = True

            Dim Value As DialogResult = .ShowDialog

            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))

            If Value = System.Windows.Forms.DialogResult.OK Then

                m_DbCibleName = .FileName

            End If

        End With

        ChpDataCible.Text = m_DbCibleName

        CtrlBaseCible()

    End Sub
    ''' <summary>
    ''' Mirror of CtrlBaseSource for the target. It uses ErrorDbCible and SetFlagsGetDbCible, so
    ''' only the target picker stays enabled on error.
    ''' </summary>
    Private Sub CtrlBaseCible()

        m_iResult = ContrOleDbCible()
        If m_iResult = ImportDataResult.Success Then

            Me.ProgressBar.Value = 50
            Me.ProgressBar.Refresh()


        Else

            System.Windows.Forms.MessageBox.Show("Base de donnée Invalide !.", "Recherche une Base de donnée SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_iResult = ImportDataResult.ErrorDbCible
            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()

        End If

        AddItem("Contrôle les bases de donnés", "En Cours", Me.ImageList.Images("Ctrl_0"))

        If m_DbCibleName = m_DbSourceName Then

            System.Windows.Forms.MessageBox.Show("La Base de donnée Cible ne peut pas être la même que la Source !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
            SetFlagsGetDbCible(True)

            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()
        Else

            If m_iResult = ImportDataResult.ErrorDbCible Then

                SetFlagsGetDbCible(True)
                SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))


                Me.ProgressBar.Value = 0
                Me.ProgressBar.Refresh()

            Else

                SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
                SetFlagsImport(True)
                AddItem("Pressez Import ou Annuler", "En Cours", Me.ImageList.Images("Ctrl_0"))

                Me.ProgressBar.Value = 100
                SetRegValues()

                Me.ProgressBar.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the bar to RowsCount only while it is below the Maximum set in StartImport. For
    ''' example, with Maximum 200 a value of 150 is shown, while 200 or more leaves the bar
    ''' unchanged and keeps it in range.
    ''' </summary>
    Private Sub ImportObj_DataRowAdd(ByVal RowsAdd As Integer, ByVal RowsCount As Integer) Handles ImportObj.DataRowAdd

        If RowsCount < Me.ProgressBar.Maximum Then

            Me.ProgressBar.Value = RowsCount

        End If

        Me.ProgressBar.Refresh()

    End Sub

    ''' <summary>
    ''' Resets the bar and writes the final counts into the NbItems and NbAdd columns of the current
    ''' status row.
    ''' </summary>
    Private Sub ImportObj_EndImport(ByVal Sender As Object, ByVal e As ImportDataEndEventArgs) Handles ImportObj.EndImport

        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()
        SetSubItem("NbItems", e.RowsCount.ToString)
        SetSubItem("NbAdd", e.RowsAdd.ToString)
        Me.LvwStatus.Refresh()

    End Sub
    ''' <summary>
    ''' Sizes the bar to the step's row count and puts the counts on the row the step has just
    ''' added.
    ''' </summary>
    Private Sub ImportObj_StartImport(ByVal RowsCount As Integer) Handles ImportObj.StartImport

        Me.ProgressBar.Minimum = 0
        Me.ProgressBar.Maximum = RowsCount
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Refresh()
        SetSubItem("NbItems", RowsCount.ToString)
        SetSubItem("NbAdd", "0")
        Me.LvwStatus.Refresh()

    End Sub


    ''' <summary>
    ''' Public entry point that returns an ImportDataResult. ShowMessage controls only the exception
    ''' boxes, while the same-base warning and the save question are always shown.
    ''' </summary>
    Public Function Import(ByVal ImportColl As ImportColl, ByVal ShowMessage As Boolean) As ImportDataResult

        Dim iResult As ImportDataResult = ImportDataResult.Success

        Me.NbToUpdate = 0
        Me.NbUpdated = 0
        Me.gResultUpdateTarif = False

        m_ImportColl = ImportColl

        ' Must run first so that the option check marks are copied into m_ImportColl before the
        ' flags are read below.
        SetOptionsImport()


        If m_DbCibleName = m_DbSourceName Then

            System.Windows.Forms.MessageBox.Show("La Base de donnée source ne peut pas être la même que la Cible !.", "Erreur de base de donnée", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))
            iResult = ImportDataResult.ErrorDbIdems

            Me.ProgressBar.Value = 0
            Me.ProgressBar.Refresh()

        Else


            Try

                ' Kept after the run so later Stop clicks and event handlers still reach the same
                ' object.
                If ImportObj Is Nothing Then ImportObj = New CsImportCatalogue

                With ImportObj

                    'Condition 2 Base Access

                    .DbSourceCatalogueOleDbConnection = m_DbSourceCatalogueOleDbConnection
                    .DbCibleCatalogueOleDbConnection = m_DbCibleCatalogueOleDbConnection


                    .DbSourceName = m_DbSourceName
                    .DbCibleName = m_DbCibleName
                    .DbSourceVersion = m_DbSourceVersion
                    .DbCibleVersion = m_DbCibleVersion


                    .ImportAlls = m_ImportAlls

                    ' Disables the source picker, OK, Annuler and Import, and shows Stop for the
                    ' run. Btn_Click sets them back once Import returns.
                    SetFlagsStartImport(True)

                    ' With no collection nothing is imported and Success is returned.
                    If Not m_ImportColl Is Nothing Then
                        If m_ImportColl.Count > 0 Then

                                ' Only a flagged item named "Tarif" starts work here, and it stops
                                ' being started once the stop flag is set.
                                For Each ImportItem As ImportItem In m_ImportColl

                                    If ImportItem.ImportFlag _
                                        AndAlso iResult = ImportDataResult.Success _
                                        AndAlso (Not m_StopImport) _
                                        AndAlso ImportItem.ImportName = "Tarif" _
                                        Then

                                        gResultUpdateTarif = ImportTarifs(ImportObj, ShowMessage)

                                    End If

                                Next


                        End If

                        ' Switches the bar from row counts to save steps. For example, 7 accepted
                        ' import steps give Maximum 7, and each save step adds 1 to NbUpdated.
                        With ProgressBar

                            .Value = 0
                            .Maximum = Me.NbToUpdate
                            .FillAppearance.BackColor = Color.FromArgb(255, 128, 0) 'Orange Foncé

                            AddItem("Sauvegarde les données", "", Me.ImageList.Images("Ctrl_db"))

                            ' Answering No skips every save and still returns Success.
                            If System.Windows.Forms.MessageBox.Show("Voulez-vous sauvegarder les Data ?.", "Update Data", _
                                                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                .FillAppearance.BackColor = Color.FromArgb(255, 128, 0) 'Orange Foncé

                                If gResultUpdateTarif Then

                                    UpdateTarifs(ImportObj, ShowMessage)

                                End If

                                .Value = Me.NbUpdated

                            End If


                        End With

                    End If

                End With

            Catch ex As Exception
                ' Any exception ends the import with ErrorImport and, with ShowMessage, shows its
                ' message.
                If ShowMessage Then System.Windows.Forms.MessageBox.Show(ex.Message, "Import les données SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)
                iResult = ImportDataResult.ErrorImport
            End Try

        End If

        Return iResult

    End Function
    ''' <summary>
    ''' Runs the tarif import steps in a fixed order and records each result under the import
    ''' object's key so UpdateTarifs can find it. Each step is skipped once m_StopImport is set.
    ''' </summary>
    Private Function ImportTarifs(ByVal ImportObj As CsImportCatalogue, ByVal ShowMessage As Boolean) As Boolean

        m_ImportStatusColl.Clear()

        Try

            With ImportObj


                If Not m_StopImport Then

                    AddItem("Importation des Tarifs", "en cours", Me.ImageList.Images("Ctrl_0"))
                    m_ImportStatusItem = .ImportArticleTarif
                    m_ImportStatusColl.Add(m_ImportStatusItem)
                    ' Marks the row just added and counts the step toward NbToUpdate when it
                    ' succeeded.
                    SetImportItem(m_ImportStatusItem.DataResult)

                End If

                If Not m_StopImport Then

                    AddItem("Importation des Textes", "en cours", Me.ImageList.Images("Ctrl_0"))
                    m_ImportStatusItem = .ImportArticleTexte
                    m_ImportStatusColl.Add(m_ImportStatusItem)
                    SetImportItem(m_ImportStatusItem.DataResult)

                End If

                If Not m_StopImport Then

                    AddItem("Importation des Tabelles", "en cours", Me.ImageList.Images("Ctrl_0"))
                    m_ImportStatusItem = .ImportArticleTabelle
                    m_ImportStatusColl.Add(m_ImportStatusItem)
                    SetImportItem(m_ImportStatusItem.DataResult)

                End If


                If Not m_StopImport Then

                    AddItem("Importation des Prix", "en cours", Me.ImageList.Images("Ctrl_0"))
                    m_ImportStatusItem = .ImportArticlePrix
                    m_ImportStatusColl.Add(m_ImportStatusItem)
                    SetImportItem(m_ImportStatusItem.DataResult)

                End If

                If Not m_StopImport Then

                    AddItem("Importation des Unités", "en cours", Me.ImageList.Images("Ctrl_0"))
                    m_ImportStatusItem = .ImportArticleUnité
                    m_ImportStatusColl.Add(m_ImportStatusItem)
                    SetImportItem(m_ImportStatusItem.DataResult)

                End If

                If Not m_StopImport Then

                    AddItem("Importation des Dimension", "en cours", Me.ImageList.Images("Ctrl_0"))

                    m_ImportStatusItem = .ImportArticleDimension
                    m_ImportStatusColl.Add(m_ImportStatusItem)

                    SetImportItem(m_ImportStatusItem.DataResult)

                End If

                ' Settings are imported only when the source base has an "Article Settings" table.
                If TableExist("Article Settings") Then

                    If Not m_StopImport Then

                        AddItem("Importation des Settings", "en cours", Me.ImageList.Images("Ctrl_0"))
                        m_ImportStatusItem = .ImportArticleSettings
                        m_ImportStatusColl.Add(m_ImportStatusItem)
                        SetImportItem(m_ImportStatusItem.DataResult)

                    End If

                End If

            End With

            For Each m_ImportStatusItem In m_ImportStatusColl

                If Not m_ImportStatusItem.DataResult = ImportDataResult.Success Then
                    ImportTarifs = False
                End If

            Next

            ImportTarifs = True

        Catch ex As Exception

            ' After an exception the function returns False, the Boolean default, so nothing is
            ' saved.
            If ShowMessage Then System.Windows.Forms.MessageBox.Show(ex.Message, "Import les données SELREVEL", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function
    ''' <summary>
    ''' Success and NotDataSource both count as finished steps and add 1 to NbToUpdate. Any other
    ''' result gets the shared import message and an error mark on the current row.
    ''' </summary>
    Private Sub SetImportItem(ByVal iResultImp As ImportDataResult)

        Select Case iResultImp

            Case ImportDataResult.Success, ImportDataResult.NotDataSource

                SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
                Me.NbToUpdate += 1

            Case Else
                CsImportShared.MsgImportDataResult(iResultImp)
                SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))

        End Select

    End Sub
    ''' <summary>
    ''' Saves each table whose import result was Success, in the same order as the import, and stops
    ''' starting new saves once m_StopImport is set. The result ANDs all seven per-table flags.
    ''' </summary>
    Private Function UpdateTarifs(ByVal ImportObj As CsImportCatalogue, ByVal ShowMessage As Boolean) As Boolean

        With ImportObj

            If Not m_StopImport Then

                ' Looked up by key, so the Tarif step must have been recorded by ImportTarifs.
                If Me.m_ImportStatusColl.Key("Tarif").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Tarifs", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdateTarif = .UpdateArticle_Tarif(ShowMessage)
                    SetUpdateItem(iResultUpdateTarif)

                End If

            End If

            If Not m_StopImport Then

                If Me.m_ImportStatusColl.Key("Texte").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Textes", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdateTexte = .UpdateArticle_Texte(ShowMessage)
                    SetUpdateItem(iResultUpdateTexte)

                End If

            End If

            If Not m_StopImport Then

                If Me.m_ImportStatusColl.Key("Tabelle").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Tabelles", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdateTabelles = .UpdateArticle_Tabelles(ShowMessage)
                    SetUpdateItem(iResultUpdateTabelles)

                End If

            End If

            If Not m_StopImport Then

                If Me.m_ImportStatusColl.Key("Prix").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Prix", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdatePrix = .UpdateArticle_Prix(ShowMessage)
                    SetUpdateItem(iResultUpdatePrix)

                End If

            End If

            If Not m_StopImport Then

                If Me.m_ImportStatusColl.Key("Unité").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Unités", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdateUnité = .UpdateArticle_Unité(ShowMessage)
                    SetUpdateItem(iResultUpdateUnité)

                End If

            End If

            If Not m_StopImport Then

                If Me.m_ImportStatusColl.Key("Dimension").DataResult = ImportDataResult.Success Then

                    AddItem("Enregistre les Dimensions", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                    iResultUpdateDimension = .UpdateArticle_Dimension(ShowMessage)
                    SetUpdateItem(iResultUpdateDimension)

                End If

            End If

            ' Without the Settings table that part counts as saved, so it does not turn the
            ' combined result False.
            If TableExist("Article Settings") Then

                If Not m_StopImport Then

                    If Me.m_ImportStatusColl.Key("Settings").DataResult = ImportDataResult.Success Then
                        AddItem("Enregistre les Settings", "En Cours", Me.ImageList.Images("Ctrl_SaveData"))
                        iResultUpdateSettings = .UpdateArticle_Settings(ShowMessage)
                        SetUpdateItem(iResultUpdateSettings)

                    End If

                End If

            Else

                iResultUpdateSettings = True

            End If

        End With


        Return (iResultUpdateTarif And _
                iResultUpdateTexte And _
                iResultUpdateTabelles And _
                iResultUpdatePrix And _
                iResultUpdateUnité And _
                iResultUpdateDimension And _
                iResultUpdateSettings)
    End Function


    ''' <summary>
    ''' Marks the current save row, then counts the step even when it failed, so the bar always
    ''' advances once per attempted save.
    ''' </summary>
    Private Sub SetUpdateItem(ByVal iResultUpdate As Boolean)

        If iResultUpdate Then

            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_DataSaved"))

        Else

            SetSubItem("Status", "Erreur", Me.ImageList.Images("Ctrl_2"))

        End If

        Me.NbUpdated += 1

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Removes only the rows. m_Item keeps its reference to the last row.
    ''' </summary>
    Public Sub ItemsClear()

        Me.LvwStatus.Items.Clear()

    End Sub
    ''' <summary>
    ''' ReDim takes an upper bound, so the array gets one slot more than there are columns. For
    ''' example, 3 sub item columns give 4 sub items at indices 0 to 3. The new row becomes m_Item,
    ''' the target of the later SetItem and SetSubItem calls.
    ''' </summary>
    Public Function AddItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap) As UltraWinListView.UltraListViewItem

        Dim SubItemCount As Integer = LvwStatus.Items.Count

        ReDim m_SubItemArray(LvwStatus.SubItemColumns.Count)

        Dim I As Integer
        For I = 0 To m_SubItemArray.Length - 1
            m_SubItemArray(I) = New UltraWinListView.UltraListViewSubItem
        Next

        m_SubItemArray(0).Value = SubItemString
        m_Item = New UltraWinListView.UltraListViewItem(ItemString, m_SubItemArray)
        m_Item.Tag = ""
        m_Item.Appearance.Image = Image
        Me.LvwStatus.Items.Add(m_Item)

        ' Repaints the list and processes pending clicks, which is how Stop is noticed while an
        ' import runs.
        Application.DoEvents()

        Return m_Item

    End Function
    ''' <summary>
    ''' Rewrites the text, image and first sub item of the latest row. It does nothing when no row
    ''' has been added yet.
    ''' </summary>
    Public Sub SetItem(ByVal ItemString As String, ByVal SubItemString As String, ByVal Image As Bitmap)

        If Not m_Item Is Nothing Then

            With m_Item
                .Value = ItemString
                .Appearance.Image = Image
                .SubItems(0).Value = SubItemString
            End With

        End If

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Sets the row image and the sub item named by its column key, for example "Status", on the
    ''' latest row.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String, ByVal Image As Bitmap)

        If Not m_Item Is Nothing Then

            With m_Item
                .Appearance.Image = Image
                .SubItems(Key).Value = SubItemString
            End With

        End If

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Same as the overload above but keeps the row image. It is used for the NbItems and NbAdd
    ''' counters.
    ''' </summary>
    Public Sub SetSubItem(ByVal Key As String, ByVal SubItemString As String)

        If Not m_Item Is Nothing Then

            With m_Item
                .SubItems(Key).Value = SubItemString
            End With

        End If

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' With True the source picker and Annuler are enabled, Import is shown but disabled, and Stop
    ''' and OK are off, so the user must pick another source or cancel.
    ''' </summary>
    Private Sub SetFlagsGetDbSource(ByVal Flag As Boolean)

        ChpDataSource.Enabled = Flag
        BtnDataSource.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnImport.Visible = Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag
        BtnImport.Enabled = Not Flag
        BtnStop.Enabled = Not Flag

    End Sub
    ''' <summary>
    ''' Same as SetFlagsGetDbSource but unlocks the target picker instead of the source one.
    ''' </summary>
    Private Sub SetFlagsGetDbCible(ByVal Flag As Boolean)

        ChpDataCible.Enabled = Flag
        BtnDataCible.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnImport.Visible = Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Flag
        BtnImport.Enabled = Not Flag
        BtnStop.Enabled = Not Flag

    End Sub
    ''' <summary>
    ''' With True this is the ready state: source picker, OK, Annuler and Import on, Stop hidden.
    ''' The target picker is left as it is.
    ''' </summary>
    Private Sub SetFlagsImport(ByVal Flag As Boolean)

        ChpDataSource.Enabled = Flag
        BtnDataSource.Enabled = Flag

        BtnStop.Visible = Not Flag
        BtnImport.Visible = Flag

        BtnOk.Enabled = Flag
        BtnAnnuler.Enabled = Flag
        BtnImport.Enabled = Flag
        BtnStop.Enabled = Not Flag

    End Sub
    ''' <summary>
    ''' With True this is the running state: every action but Stop is disabled. InitOptions also
    ''' uses it so nothing can be clicked until the checks finish.
    ''' </summary>
    Private Sub SetFlagsStartImport(ByVal Flag As Boolean)

        ChpDataSource.Enabled = Not Flag
        BtnDataSource.Enabled = Not Flag

        BtnStop.Visible = Flag
        BtnImport.Visible = Not Flag

        BtnOk.Enabled = Not Flag
        BtnAnnuler.Enabled = Not Flag
        BtnImport.Enabled = Not Flag
        BtnStop.Enabled = Flag

    End Sub
    Public Sub SetEndImport()

        BtnStop.Visible = False
        BtnImport.Enabled = False
        BtnOk.Enabled = True
        BtnAnnuler.Enabled = False

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Builds the default option list with seven items, all checked, each with Key equal to
    ''' ImportName. Of these, only "Tarif" starts work in Import.
    ''' </summary>
    Public Sub InitNewImportColl()

        Dim ImportItem As New ImportItem
        Dim ImportColl As New ImportColl

        ImportItem.Key = "Tarif"
        ImportItem.ImportName = "Tarif"
        ImportItem.ImportDésignation = "Importation des Tarifs"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des Tarifs"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "Materiel"
        ImportItem.ImportName = "Materiel"
        ImportItem.ImportDésignation = "Importation de la Sortie de Materiel"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation de la Sortie de Materiel"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "Gestion Symbole"
        ImportItem.ImportName = "Gestion Symbole"
        ImportItem.ImportDésignation = "Importation des listes de la gestion de symbole"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des liste de la gestion de symbole"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "Cotes"
        ImportItem.ImportName = "Cotes"
        ImportItem.ImportDésignation = "Importation des listes de Cotes"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des liste de Cotes"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "LayersIsol"
        ImportItem.ImportName = "LayersIsol"
        ImportItem.ImportDésignation = "Importation des groupes d'isolements des Calques"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des groupes d'isolements des Calques"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "PrpObjets"
        ImportItem.ImportName = "PrpObjets"
        ImportItem.ImportDésignation = "Importation des Propriétés d'Objets"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des Propriétés d'Objets"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        ImportItem = New ImportItem
        ImportItem.Key = "InsReference"
        ImportItem.ImportName = "InsReference"
        ImportItem.ImportDésignation = "Importation des Références de Symbole"
        ImportItem.ImportFlag = True
        ImportItem.MsgTitle = "Import les données SELREVEL"
        ImportItem.MsgItem = "Importation des Références de Symbole"
        ImportItem.MsgSubItem = ""
        ImportColl.Add(ImportItem)

        m_ImportColl = ImportColl

    End Sub
    ''' <summary>
    ''' Opens a new catalogue connection on the source path, replacing the previous one. Import and
    ''' TableExist later use it. An invalid base returns NotDataSource and leaves its check row
    ''' unmarked.
    ''' </summary>
    Private Function ContrOleDbSource() As ImportDataResult

        Dim Result As ImportDataResult = ImportDataResult.Success

        AddItem("Contrôle la Base Source...", "En Cours", Me.ImageList.Images("Ctrl_0"))

        m_DbSourceCatalogueOleDbConnection = New CsCatalogueOleDbConnection(m_DbSourceName, False, True)
        ChpDataSource.Text = m_DbSourceName

        If Not m_DbSourceCatalogueOleDbConnection.CatalogueBaseIsValid Then

            Return ImportDataResult.NotDataSource

        Else

            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
            ' The version is read only from a valid base and is shown in its own status row.
            m_DbSourceVersion = m_DbSourceCatalogueOleDbConnection.VersionCatalogueBase

            AddItem("DbSource version : " & m_DbSourceVersion, "Terminé", Me.ImageList.Images("Ctrl_1"))

            Return Result

        End If

    End Function

    ''' <summary>
    ''' Mirror of ContrOleDbSource for the target, returning NotDataCible on an invalid base.
    ''' </summary>
    Private Function ContrOleDbCible() As ImportDataResult

        Dim Result As ImportDataResult = ImportDataResult.Success

        AddItem("Contrôle la Base Cible...", "En Cours", Me.ImageList.Images("Ctrl_0"))

        m_DbCibleCatalogueOleDbConnection = New CsCatalogueOleDbConnection(m_DbCibleName, False, True)
        ChpDataCible.Text = m_DbCibleName

        If Not m_DbCibleCatalogueOleDbConnection.CatalogueBaseIsValid Then

            Return ImportDataResult.NotDataCible

        Else

            SetSubItem("Status", "Terminé", Me.ImageList.Images("Ctrl_1"))
            m_DbCibleVersion = m_DbCibleCatalogueOleDbConnection.VersionCatalogueBase

            AddItem("DbCible version : " & m_DbCibleVersion, "Terminé", Me.ImageList.Images("Ctrl_1"))

            Return Result

        End If

    End Function
    ''' <summary>
    ''' Rebuilds the option list from m_ImportColl. Each row's Tag holds its ImportItem so
    ''' SetOptionsImport can map the check mark back, and ImportFlag sets the initial check.
    ''' </summary>
    Private Sub InitOptions()

        Dim Item As UltraWinListView.UltraListViewItem

        LwOption.Items.Clear()

        SetFlagsStartImport(True)

        If Not m_ImportColl Is Nothing Then

            If m_ImportColl.Count > 0 Then

                For Each ImportItem As ImportItem In m_ImportColl

                    With Me.LwOption
                        Item = New UltraWinListView.UltraListViewItem
                        Item.Value = ImportItem.ImportDésignation
                        Item.Tag = ImportItem
                        If ImportItem.ImportFlag Then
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
    ''' Copies each option row's check state into the collection item with the same key.
    ''' </summary>
    Private Sub SetOptionsImport()

        Dim Item As UltraWinListView.UltraListViewItem
        Dim ImportItem As ImportItem

        Dim Enumerator As UltraWinListView.UltraListViewItemsCollection.UltraListViewItemEnumerator = Me.LwOption.Items.GetEnumerator
        While Enumerator.MoveNext
            Item = Enumerator.Current
            ImportItem = CType(Item.Tag, ImportItem)

            ' Every option row's key must exist in m_ImportColl, which holds when the rows were
            ' built by InitOptions from the same collection.
            Me.m_ImportColl.Key(ImportItem.Key).ImportFlag = (Item.CheckState = CheckState.Checked)

        End While

        If Not m_ImportColl Is Nothing Then

            If m_ImportColl.Count > 0 Then

                For Each ImportItem In m_ImportColl

                    If ImportItem.ImportFlag Then

                    End If

                Next

            End If

        End If

    End Sub
    ''' <summary>
    ''' A double-click toggles the check mark, the same as clicking the check box.
    ''' </summary>
    Private Sub LwOption_ItemDoubleClick(ByVal sender As Object, ByVal e As UltraWinListView.ItemDoubleClickEventArgs) Handles LwOption.ItemDoubleClick

        If e.Item.CheckState = CheckState.Checked Then

            e.Item.CheckState = CheckState.Unchecked

        Else

            e.Item.CheckState = CheckState.Checked

        End If

    End Sub
    ''' <summary>
    ''' Looks for a user table of exactly this name in the source base's OLE DB schema. A closed
    ''' connection is opened and then closed again, while an open one is left open.
    ''' </summary>
    Private Function TableExist(ByVal TblName As String) As Boolean

        Dim TblNameArray(3) As String
        Dim myOleDbConnection As System.Data.OleDb.OleDbConnection = m_DbSourceCatalogueOleDbConnection.Connection
        TblNameArray(2) = TblName

        Try

            If myOleDbConnection.State = ConnectionState.Closed Then

                myOleDbConnection.Open()
                Dim mySchemaTable As DataTable = myOleDbConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                For Each Row As DataRow In mySchemaTable.Rows

                    ' Object.Equals compares names exactly and with case, unlike the
                    ' case-insensitive = used elsewhere in this file.
                    If Row("TABLE_TYPE").ToString = "TABLE" AndAlso Row("TABLE_NAME").Equals(TblName) Then

                        TableExist = True
                        Exit For

                    End If

                Next

                myOleDbConnection.Close()

            Else

                Dim MySchemaTable As DataTable = myOleDbConnection.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                For Each Row As DataRow In MySchemaTable.Rows

                    If Row("TABLE_TYPE").ToString = "TABLE" AndAlso Row("TABLE_NAME").Equals(TblName) Then

                        TableExist = True
                        Exit For

                    End If

                Next

            End If

        Catch ex As Exception

            ' Any exception returns False and closes the connection if it is open, even when it
            ' was already open before the call.
            If Not myOleDbConnection Is Nothing AndAlso myOleDbConnection.State = ConnectionState.Open Then

                myOleDbConnection.Close()

            End If

        End Try

    End Function

End Class
