' Holds the form's public properties and the code that saves and restores its layout and display
' options. Window position, size and state go to My.Settings through SaveDualScreen and come back
' through SetDualScreen, which checks the saved point against the attached screens. Column
' checkboxes, option-set indices, tariff and factor go to the current-user registry section
' REG_SECTION_MATERIEL through CsRegistre, and GetRegValues reads part of them back. On
' FormClosing the window placement is always saved. The registry values are written and
' DataModified is called only for some pairs of close reason and DialogResult.
Imports System.Windows.Forms
Imports System.Drawing
Imports ObnoTia
Imports TelreNex
Imports MelviBex
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinStatusBar

Partial Public Class CFsMateriel
    Inherits System.Windows.Forms.Form

#Region "Champs Windows Form"
    ''' <summary>
    ''' Declared WithEvents so handlers can be attached to the dialog. FormClosed closes it and sets
    ''' it back to Nothing.
    ''' </summary>
    Private WithEvents ObjColumnChooser As Infragistics.Win.UltraWinGrid.ColumnChooserDialog

#End Region

#Region "Champs Databinding"

#End Region

#Region "Champs privés et du Windows Form"

    ' tooltips Grid Ref, Matériel et Préfabriqué
    ' tooltips combos entête
    Private ObjDlgArticle As New CFDlgArticle

    ''' <summary>
    ''' HandleColl exposes this same Collection instance, so callers change the form's own
    ''' collection rather than a copy.
    ''' </summary>
    Private m_HandleColl As New Collection

    Private ObjCFDlgFmMateriel As New CFDlgFmMateriel

    Public Event DataUpdated As DataUpdatedEventHandler
    Public Event LoadCatalogue As LoadCatalogueEventHandler

    ''' <summary>
    ''' Starts as an empty array instead of Nothing, so SelectedReferences returns a usable
    ''' zero-length array until a caller assigns something else.
    ''' </summary>
    Private m_SelectedReferences() As DsDatas.sMat_ReferenceRow = {}

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Propriétés du Form"

    ''' <summary>
    ''' Get reloads the field from ChpNoSortie.Text on every read, so the text box always wins. Set
    ''' stores only the field and does not touch the text box, so a value set here is replaced by
    ''' the text box content on the next Get.
    ''' </summary>
    Public Property NoSortie() As String
        Get
            m_CurNoSortie = ChpNoSortie.Text
            Return m_CurNoSortie
        End Get
        Set(ByVal value As String)
            m_CurNoSortie = value
        End Set
    End Property

    ReadOnly Property TypeSelect() As SelMatType
        Get
            Return m_TypeSelect
        End Get
    End Property

    Public Property FormShowMode() As frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal value As frmShowMode)
            m_FormShowMode = value
        End Set
    End Property

    ReadOnly Property HandleColl() As Collection
        Get
            Return m_HandleColl
        End Get
    End Property

    Public Property SelectedReferences() As TelreNex.DsDatas.sMat_ReferenceRow()
        Get
            Return m_SelectedReferences
        End Get
        Set(ByVal value As TelreNex.DsDatas.sMat_ReferenceRow())
            m_SelectedReferences = value
        End Set
    End Property

    ''' <summary>
    ''' Get returns ChpDwgName.Text, as NoSortie does. Set also writes to m_CurEnteteRow.DwgName, so
    ''' m_CurEnteteRow must already be assigned, or the setter throws a NullReferenceException. The
    ''' setter does not update the text box.
    ''' </summary>
    Public Property DwgName() As String
        Get
            m_DwgName = Me.ChpDwgName.Text
            Return m_DwgName
        End Get
        Set(ByVal value As String)
            m_DwgName = value
            m_CurEnteteRow.DwgName = value
        End Set
    End Property

    ''' <summary>
    ''' Set does not assign the field itself but passes the data set to LoadDatasCatalogue. Get
    ''' returns Ds_Catalogue, so a read after a set returns whatever that load left in Ds_Catalogue.
    ''' </summary>
    Public Property DataSet_Catalogue() As DsCatalogue
        Get
            Return Ds_Catalogue
        End Get
        Set(ByVal value As DsCatalogue)
            LoadDatasCatalogue(value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as DataSet_Catalogue: Set passes the data set to LoadDatas, and Get returns
    ''' Ds_Datas.
    ''' </summary>
    Public Property DataSet_Datas() As DsDatas
        Get
            Return Ds_Datas
        End Get
        Set(ByVal value As DsDatas)
            LoadDatas(value)
        End Set
    End Property


    ''' <summary>
    ''' Stores only the reference. The connection is not opened, closed or checked here.
    ''' </summary>
    Public Property DataConnection() As OleDbConnection
        Get
            Return m_CnDatas
        End Get
        Set(ByVal value As OleDbConnection)
            m_CnDatas = value
        End Set
    End Property

    ''' <summary>
    ''' m_DefTarif is written to the registry as "DefTarif" by SetRegValues when the form closes.
    ''' </summary>
    Public Property Tarif() As String
        Get
            Return m_DefTarif
        End Get
        Set(ByVal value As String)
            m_DefTarif = value
        End Set
    End Property

#End Region

#Region "Initialisation du Formulaire"

    ''' <summary>
    ''' Saves window state, location and size to user settings and persists them at once with
    ''' My.Settings.Save, so SetDualScreen can restore them later.
    ''' </summary>
    Private Sub SaveDualScreen()

        My.Settings.CFAcMaterielWindowState = Me.WindowState
        If Me.WindowState = FormWindowState.Minimized Then
            ' A minimized form keeps its normal bounds in RestoreBounds.
            My.Settings.CFAcMaterielLocation = Me.RestoreBounds.Location
            My.Settings.CFAcMaterielSize = Me.RestoreBounds.Size
        Else
            My.Settings.CFAcMaterielLocation = Me.Location
            My.Settings.CFAcMaterielSize = Me.Size
        End If

        ' Save the settings.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Restores the saved size, and restores the saved location only when it falls inside a
    ''' screen's working area; otherwise the form is centered. Any exception falls back to the
    ''' default location with a normal window.
    ''' </summary>
    Private Sub SetDualScreen()

        Try
            ' Set window state or go to default on monitor.
            Dim myState As System.Windows.Forms.FormWindowState = CType(My.Settings.CFAcMaterielWindowState, FormWindowState)

            Dim mySize As System.Drawing.Size = My.Settings.CFAcMaterielSize
            ' A (0,0) size means nothing useful was saved, for example on first run, so the
            ' designer size is kept.
            If mySize <> New System.Drawing.Size(0, 0) Then Me.Size = mySize

            Dim myPoint As System.Drawing.Point = My.Settings.CFAcMaterielLocation

            ' Correct form location to secure form bounds
            If myState = FormWindowState.Maximized Then
                ' Moves the point 4 pixels right and down before the screen test. For example, a
                ' saved maximized location of (-4,-4) becomes (0,0), which Contains accepts on a
                ' screen whose working area starts at the origin.
                myPoint = New System.Drawing.Point(My.Settings.CFAcMaterielLocation.X + 4, My.Settings.CFAcMaterielLocation.Y + 4)
            End If


            Dim MyScreens() As Screen = Screen.AllScreens
            ' AllScreens(0) serves as the only screen when MonitorCount is 1.
            Dim myMainScreen As Screen = MyScreens(0)
            If System.Windows.Forms.SystemInformation.MonitorCount = 1 Then
                If myMainScreen.WorkingArea.Contains(myPoint) Then
                    ' Use saved position if we have a single screen.
                    Me.StartPosition = FormStartPosition.Manual
                    Me.Location = myPoint
                Else
                    Me.StartPosition = FormStartPosition.CenterScreen
                End If
            Else
                Dim MatchFound As Boolean

                ' Only the top-left point is tested, and the first screen containing it wins, so
                ' part of the form may still lie outside that screen.
                For Each myScreen As Screen In Screen.AllScreens
                    If myScreen.WorkingArea.Contains(myPoint) Then
                        Me.StartPosition = FormStartPosition.Manual
                        Me.Location = myPoint
                        MatchFound = True
                        Exit For
                    End If
                Next

                ' MatchFound stays False when no screen contains the point, for example after a
                ' monitor was removed, and the form is then centered.
                If Not MatchFound Then Me.StartPosition = FormStartPosition.CenterScreen

            End If

            ' A saved minimized state is not restored; the form opens Normal so it is visible.
            If myState = System.Windows.Forms.FormWindowState.Minimized Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Else
                ' Set the window state to the saved value otherwise -> normal.
                Me.WindowState = myState
            End If

        Catch ex As System.Exception
            ' Could not set window state. Set default values.
            Me.StartPosition = FormStartPosition.WindowsDefaultLocation
            Me.WindowState = FormWindowState.Normal
        End Try

    End Sub

    ''' <summary>
    ''' Writes the form size, default tariff, the four option-set indices and the sixteen column
    ''' checkboxes to the current-user registry section. The last argument of each call is False.
    ''' </summary>
    Private Sub SetRegValues()

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "Height", Me.Height, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "Width", Me.Width, False)

        CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "DefTarif", m_DefTarif, False)

        ' CheckedIndex values are stored as DWORDs. The read-back code below does not restore the
        ' option sets.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMatTotal", Me.OptMatTotal.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRefTotal", Me.OptRefTotal.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPrefTotal", Me.OptPrefTotal.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDebitageTotal", Me.OptDebitageTotal.CheckedIndex, False)

        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPrefSort", Me.OptPrefSort.CheckedIndex, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDebitageSort", Me.OptDebitageSort.CheckedIndex, False)

        ' Four groups of four column flags, one group per prefix (Rcol, Mcol, Pcol, Dcol): CAN,
        ' net price, gross price and prefab price.
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRcolCAN", Me.OptRcolCAN.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixNet", Me.OptRColPrixNet.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixBrut", Me.OptRColPrixBrut.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixPrefab", Me.OptRColPrixPrefab.Checked, False)

        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMcolCAN", Me.OptMcolCAN.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixNet", Me.OptMColPrixNet.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixBrut", Me.OptMColPrixBrut.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixPrefab", Me.OptMColPrixPrefab.Checked, False)

        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPcolCAN", Me.OptPcolCAN.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixNet", Me.OptPColPrixNet.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixBrut", Me.OptPColPrixBrut.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixPrefab", Me.OptPColPrixPrefab.Checked, False)

        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDcolCAN", Me.OptDcolCAN.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixNet", Me.OptDColPrixNet.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixBrut", Me.OptDColPrixBrut.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixPrefab", Me.OptDColPrixPrefab.Checked, False)

        ' m_Facteur is stored as a double under "FacteurMatériel" and read back with a default of
        ' 0.0.
        CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "FacteurMatériel", m_Facteur, False)

    End Sub

    ''' <summary>
    ''' Restores the size and column flags, using a default for each value that is absent. With
    ''' nothing stored, the form is 730 high by 1100 wide, and only the net-price column flag of
    ''' each group is checked.
    ''' </summary>
    Private Sub GetRegValues()

        Me.Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "Height", 730, False)
        Me.Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "Width", 1100, False)

        Me.OptRcolCAN.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRcolCAN", False)
        Me.OptRColPrixNet.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixNet", True)
        Me.OptRColPrixBrut.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixBrut", False)
        Me.OptRColPrixPrefab.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptRColPrixPrefab", False)

        ' The name is spelled "OptMColCAN" here and "OptMcolCAN" when written. Registry value
        ' names are case-insensitive, so both refer to the same value; the same holds for the Pcol
        ' and Dcol CAN flags.
        Me.OptMcolCAN.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColCAN", False)
        Me.OptMColPrixNet.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixNet", True)
        Me.OptMColPrixBrut.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixBrut", False)
        Me.OptMColPrixPrefab.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptMColPrixPrefab", False)

        Me.OptPcolCAN.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColCAN", False)
        Me.OptPColPrixNet.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixNet", True)
        Me.OptPColPrixBrut.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixBrut", False)
        Me.OptPColPrixPrefab.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptPColPrixPrefab", False)

        Me.OptDcolCAN.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColCAN", False)
        Me.OptDColPrixNet.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixNet", True)
        Me.OptDColPrixBrut.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixBrut", False)
        Me.OptDColPrixPrefab.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "OptDColPrixPrefab", False)

        m_Facteur = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_MATERIEL, "FacteurMatériel", 0.0, False)

    End Sub

    ''' <summary>
    ''' Closes the column chooser dialog with the form and drops the reference. The Nothing check
    ''' makes this a no-op when the dialog was never created.
    ''' </summary>
    Private Sub CFsMateriel_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Me.ObjColumnChooser IsNot Nothing Then
            Me.ObjColumnChooser.Close()
            Me.ObjColumnChooser = Nothing
        End If
    End Sub

#End Region

#Region "Controle Données Grid"


#End Region

#Region "Gestion  Enregistrement des Données"


    ''' <summary>
    ''' SaveDualScreen runs first, for every close reason and result, so the placement is kept even
    ''' when the close is cancelled by result.
    ''' </summary>
    Private Sub CFAcMateriel_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Call SaveDualScreen()

        Select Case e.CloseReason
            ' A user close (such as the title-bar button) with DialogResult None or OK saves the
            ' registry options and calls DataModified. Cancel skips both.
            Case CloseReason.UserClosing
                Select Case Me.DialogResult
                    Case DialogResult.None, DialogResult.OK
                        Call SetRegValues()
                        DataModified()
                    Case DialogResult.Cancel
                End Select

            ' With CloseReason.None, only an explicit OK saves the options and calls DataModified.
            ' Any other close reason, such as a Windows shutdown, reaches no branch, so only the
            ' window placement is saved.
            Case CloseReason.None
                Select Case Me.DialogResult
                    Case DialogResult.OK
                        Call SetRegValues()
                        DataModified()
                    Case DialogResult.Cancel
                End Select

        End Select

    End Sub

#End Region

End Class
