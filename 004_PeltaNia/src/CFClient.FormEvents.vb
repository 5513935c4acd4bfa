' Runs the client form's lifecycle. On Load it restores window size and list option from the
' current user's registry, sets up the grid tooltips and measures the detail group. On Shown it
' applies the show mode, filters and groupings, fills the country list and marks the form loaded.
' On closing it writes size, list option and the three grids' column layouts back, then offers to
' save pending changes. The m_FormLoaded flag is set only at the end of a successful Shown and
' gates the one-time setup in both Load and Shown.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinStatusBar
Imports TelreNex.CsDatasOleDbServer
Imports TelreNex.CFDatas
Imports CalriBexInfragisticsShared.CsGridRessources
Imports CalriBexInfragisticsShared.CsGridSerialize
Imports MelviBex.CsRegistre
Imports MelviBex.RegRootKey
Imports MelviBex.CsFileFolder
Imports MelviBex.CsImages
Imports MelviBex.CsErreurLog
Imports CalriBexControlsShared
Imports TelreNex
Imports MelviBex.frmShowMode

Partial Public Class CFClient
    Inherits System.Windows.Forms.Form

	Private WithEvents ObjDatasServer As TelreNex.CsDatasOleDbServer

	Private m_BandOffset As Integer = 40 ' Offset du décalage des espaces des Bandes pour l'ordre d'affichage. 

	''' <summary>
	''' The initializer calls GetGUID, which already assigns m_GUID itself, so each new form gets a
	''' fresh upper-case GUID string.
	''' </summary>
	Dim m_GUID As String = GetGUID()

	''' <summary>
	''' A single CFDlgCodePostal instance is created with each form and kept for its lifetime.
	''' </summary>
	Dim ObjCFDlgCodePostal As New CFDlgCodePostal

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property NoClient() As Integer
        Get
            Return m_NoClient
        End Get
        Set(ByVal value As Integer)
            m_NoClient = value
        End Set
    End Property

    Public Property NoAffaire() As String
        Get
            Return m_NoAffaire
        End Get
        Set(ByVal value As String)
            m_NoAffaire = value
        End Set
    End Property

    Public Property ModeDialogue() As Boolean
        Get
            Return m_Dialogue
        End Get
        Set(ByVal value As Boolean)
            ' Setting the dialog mode reapplies the show mode at once, so the change takes effect
            ' even after the form is displayed.
            m_Dialogue = value
            SetShowMode()
        End Set
    End Property

    Public ReadOnly Property DataModified() As Boolean
        Get
            Return m_DataModified
        End Get
    End Property

    Public Property DataSet_Datas() As TelreNex.DsDatas
        Get
            Return Ds_Datas
        End Get
        Set(ByVal value As TelreNex.DsDatas)
            ' The value is not stored here but passed to LoadDatas, while the getter returns
            ' Ds_Datas, so what is read back depends on LoadDatas.
            LoadDatas(value)
        End Set
    End Property

    Public Property FormShowMode() As MelviBex.frmShowMode
        Get
            Return m_FormShowMode
        End Get
        Set(ByVal value As MelviBex.frmShowMode)
            m_FormShowMode = value
        End Set
    End Property

    Private Sub SetRegValues()
        ' Values go under HKEY_CURRENT_USER, so each Windows user keeps their own size and list
        ' option; the grids' column layouts are saved alongside.
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "Height", Me.Height, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "Width", Me.Width, False)
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "IndexOptionsListe", m_IndexOptionsListe, False)
        SaveGridsColumnsState()
    End Sub

    Private Sub GetRegValues()
        ' Missing values fall back to defaults: the minimum size for height and width, 0 for the
        ' list option, "CH" for DefPays, "Client" for DefCatégorie and an empty string for
        ' DefIndice.
        Me.Height = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "Height", MinimumSize.Height, False)
        Me.Width = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "Width", MinimumSize.Width, False)
        m_IndexOptionsListe = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "IndexOptionsListe", 0, False)
        m_DefPays = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "DefPays", "CH", False)
        m_DefCatégorie = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "DefCatégorie", "Client", False)
        m_DefIndice = MelviBex.CsRegistre.GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, REG_SECTION_CLIENT, "DefIndice", String.Empty, False)
    End Sub

    Private Sub SaveGridsColumnsState()
        ' Each grid's first band is serialized to its own XML file in the UserDataGrid folder
        ' under the application path; LoadGridsColumnsState takes these file names to restore
        ' them.
        Dim XmlFile As String = MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetAppPath() & "\UserDataGrid") & "GridAdresseClient.xml"
        CalriBexInfragisticsShared.CsGridSerialize.GridColumnSerialize(GridClient.DisplayLayout.Bands(0), XmlFile)
        XmlFile = MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetAppPath() & "\UserDataGrid") & "GridAdresseContacts.xml"
        CalriBexInfragisticsShared.CsGridSerialize.GridColumnSerialize(GridContacts.DisplayLayout.Bands(0), XmlFile)
        XmlFile = MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetAppPath() & "\UserDataGrid") & "GridAdresseObjet.xml"
        CalriBexInfragisticsShared.CsGridSerialize.GridColumnSerialize(GridObjet.DisplayLayout.Bands(0), XmlFile)
    End Sub

    Private Sub LoadGridsColumnsState(ByVal Band As Infragistics.Win.UltraWinGrid.UltraGridBand, ByVal XmlFileName As String)
        Dim XmlFile As String
        Dim ListColumns As List(Of CalriBexInfragisticsShared.ItemPropColumn)
        Try
            XmlFile = MelviBex.CsFileFolder.AddDirSep(MelviBex.CsFileFolder.GetAppPath() & "\UserDataGrid") & XmlFileName
            ' With no saved file there is nothing to restore, and the band keeps its current
            ' layout.
            If System.IO.File.Exists(XmlFile) Then
                ListColumns = CalriBexInfragisticsShared.CsGridSerialize.GridColumnDeSerialize(XmlFile)
                If ListColumns IsNot Nothing Then
                    For Each ItemColumn As CalriBexInfragisticsShared.ItemPropColumn In ListColumns
                        Dim ColumnName As String = ItemColumn.ColumnName
                        ' Saved columns no longer present in the band are skipped, so a stale file
                        ' does not stop loading; only Hidden and Width are restored.
                        If Band.Columns.IndexOf(ColumnName) <> -1 Then
                            Dim Column As Infragistics.Win.UltraWinGrid.UltraGridColumn = Band.Columns(ColumnName)
                            Column.Hidden = ItemColumn.ColumnHidden
                            Column.Width = ItemColumn.ColumnWidth
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Any exception is reported in a message box; columns updated before the failure keep
            ' their new values.
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "LoadGridsColumnsState", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Function GetGUID() As String
        m_GUID = System.Guid.NewGuid().ToString().ToUpper()
        Return m_GUID
    End Function

    Private Sub CFClient_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the column chooser window, if one was opened, and drops the reference.
        If ObjColumnChooser IsNot Nothing Then
            ObjColumnChooser.Close()
            ObjColumnChooser = Nothing
        End If
    End Sub

    Private Sub CFClient_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Size and grid layouts are saved before the prompt, so they are written even when the
        ' user then cancels the close.
        SetRegValues()
        If m_DataChanged Then
            ' The default button is Cancel (Button3): Yes saves through UpdateDatas and lets the
            ' form close, No closes without saving, Cancel keeps the form open.
            Select Case MessageBox.Show("Des Modifications ont été apportées aux fiches Clients !." & vbCrLf & "Voulez-vous les sauvegardées ?.", "Clients", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                Case DialogResult.Yes
                    UpdateDatas()
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub CFClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' m_FormLoaded becomes true only at the end of a successful Shown, so this setup is
        ' skipped once the form has been fully shown.
        If Not m_FormLoaded Then
            Try
                CalriBexInfragisticsShared.CsGridRessources.SetResourceFrench()
                GetRegValues()
                uToolTip = New ToolTipGridsClient(GridClient, UltraToolTipManager)
                Dim OldSize As System.Drawing.Size
                Dim GrpHeight As Integer
                Dim Enabled As Boolean = True
                ' All tooltip kinds on GridClient are switched on through the one Enabled flag.
                With uToolTip
                    .EnabledEditButton = Enabled
                    .EnabledGrid = Enabled
                    .EnabledHeader = Enabled
                    .EnabledRow = Enabled
                    .EnabledCell = Enabled
                End With
                DeleteButton = BdnClient.DeleteItem
                ' Shrinks to the minimum size and lets layout run, so the detail group's collapsed
                ' and expanded heights are measured at a known size; for example 40 collapsed and
                ' 260 expanded give m_GrpDiffHeight 220.
                OldSize = Size
                Size = MinimumSize
                Application.DoEvents()
                GrpDétail.Expanded = False
                GrpHeight = GrpDétail.Height
                GrpDétail.Expanded = True
                m_GrpDiffHeight = GrpDétail.Height - GrpHeight
                ' The contacts and objet grids take the client grid's size and position, so the
                ' three grids overlay one another at (0, 365).
                GridClient.Location = New System.Drawing.Point(0, 365)
                GridContacts.Size = GridClient.Size
                GridObjet.Size = GridClient.Size
                GridContacts.Location = GridClient.Location
                GridObjet.Location = GridClient.Location
                ' Restores the size read from the registry once the measurement is done.
                Size = OldSize
                Application.DoEvents()
                With StatusBar.Panels("ProgressBar").ProgressBarInfo
                    .Value = 0
                    .Minimum = 0
                    ' The status bar progress runs from 0 to 12.
                    .Maximum = 12
                End With
                SetOptListe()
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'ouverture de CFClient" & vbCrLf & ex.Message, "CFAcAdresse_Load", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Try
        End If
    End Sub

    Private Sub CFClient_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Application.DoEvents()
            If Not m_FormLoaded Then
                ' Show mode is applied here only while the form is not yet marked loaded; later
                ' changes come through ModeDialogue.
                SetShowMode()
            End If
            ClearAllFilters()
            GroupByCatégorie()
            GroupByIndice()
            GroupByEntête()
            StatusBar.UseOsThemes = Infragistics.Win.DefaultableBoolean.False
            StatusBar.Panels("Status").Text = ""
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
            StatusBar.Panels("Updated").Text = ""
            StatusBar.Panels("Deleted").Text = ""
            StatusBar.Panels("Added").Text = ""
            ListCountry()
            Application.DoEvents()
            ' Clears the change flag through the DataChanged property once setup is done, before
            ' the form is marked loaded.
            DataChanged = False
            ' Set last, so an exception above leaves the form unmarked and the status shows the
            ' error text instead of "Edition...".
            m_FormLoaded = True
            StatusBar.Panels("Status").Text = "Edition..."
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'ouverture du fichier Clients !.", "Affiche les Clients", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            StatusBar.Panels("Status").Text = "Erreur de l'ouverture du fichier Clients..."
        End Try
    End Sub

End Class
