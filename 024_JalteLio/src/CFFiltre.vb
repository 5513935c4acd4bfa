' A dialog edits a start folder, four filter patterns and two check options for a search. On Load,
' GetValues puts into the controls the values the caller set through the properties, the
' recent-filter lists and the registry settings saved last time. OK and Apply both run SetValues,
' which copies the controls back into the fields behind the properties and saves them to the
' registry. The editor buttons browse for a folder or reset a filter to "*".
Option Compare Text

Imports System
Imports MelviBex.CsRegistre
Imports MelviBex.CsFileFolder

Public Class CFFiltre

    Private m_DirSELREVEL As String
    ''' <summary>
    ''' Library path from GetBiblioPath. It is the fallback start path and the folder the browse
    ''' dialog opens in.
    ''' </summary>
    Private m_DirBiblio As String
    Private m_StartPath As String
    ''' <summary>
    ''' m_Filtre goes with ChpFiltre, AdvFiltre0 and RecentFlt0, and each numbered field goes with
    ''' the control and registry names that carry the same digit.
    ''' </summary>
    Private m_Filtre As String, m_Filtre1 As String, m_Filtre2 As String, m_Filtre3 As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Set these before showing the dialog and read them after OK or Apply, because SetValues
    ''' overwrites them with what the controls hold.
    ''' </summary>
    Property Filtre1() As String
        Get
            Return m_Filtre1
        End Get
        Set(ByVal Value As String)
            m_Filtre1 = Value
        End Set
    End Property
    Property Filtre2() As String
        Get
            Return m_Filtre2
        End Get
        Set(ByVal Value As String)
            m_Filtre2 = Value
        End Set
    End Property
    Property Filtre3() As String
        Get
            Return m_Filtre3
        End Get
        Set(ByVal Value As String)
            m_Filtre3 = Value
        End Set
    End Property
    Property FiltreFile() As String
        Get
            Return m_Filtre
        End Get
        Set(ByVal Value As String)
            m_Filtre = Value
        End Set
    End Property
    Property StartPath() As String
        Get
            Return m_StartPath
        End Get
        Set(ByVal Value As String)
            m_StartPath = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: property values first, then the recent lists as combo items, then
    ''' registry fallbacks only for values the caller left empty.
    ''' </summary>
    Private Sub GetValues()
        m_DirSELREVEL = GetRegSZ(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, "SSAPPLICATION", "AppSupportReseau", "C:\", False)
        m_DirBiblio = GetBiblioPath()

        If m_StartPath = "" Then
            Me.ChpStartPath.Text = m_DirBiblio
        Else
            Me.ChpStartPath.Text = m_StartPath
        End If

        Me.ChpFiltre.Text = m_Filtre
        Me.ChpFiltre1.Text = m_Filtre1
        Me.ChpFiltre2.Text = m_Filtre2
        Me.ChpFiltre3.Text = m_Filtre3

        Dim mList As New ArrayList
        ' RecentFlt0 ------------------------------------------------
        mList = GetRegRecent("SSINSERT\RecentFlt0")
        ' An empty recent list leaves the existing combo items alone. Otherwise the items are
        ' cleared first so entries are not added twice.
        If mList.Count > 0 Then
            Me.ChpFiltre.Items.Clear()
            For i As Integer = 0 To mList.Count - 1
                Me.ChpFiltre.Items.Add(CStr(mList.Item(i)))
            Next
        End If
        ' RecentFlt1 ------------------------------------------------
        mList = GetRegRecent("SSINSERT\RecentFlt1")
        If mList.Count > 0 Then
            Me.ChpFiltre1.Items.Clear()
            For i As Integer = 0 To mList.Count - 1
                Me.ChpFiltre1.Items.Add(CStr(mList.Item(i)))
            Next
        End If
        ' RecentFlt2 ------------------------------------------------
        mList = GetRegRecent("SSINSERT\RecentFlt2")
        If mList.Count > 0 Then
            Me.ChpFiltre2.Items.Clear()
            For i As Integer = 0 To mList.Count - 1
                Me.ChpFiltre2.Items.Add(CStr(mList.Item(i)))
            Next
        End If
        ' RecentFlt3 ------------------------------------------------
        mList = GetRegRecent("SSINSERT\RecentFlt3")
        If mList.Count > 0 Then
            Me.ChpFiltre3.Items.Clear()
            For i As Integer = 0 To mList.Count - 1
                Me.ChpFiltre3.Items.Add(CStr(mList.Item(i)))
            Next
        End If

        ' These registry reads run after the property values are copied into the controls and
        ' apply only to a value the caller left empty. When nothing is saved, such a filter falls
        ' back to "*".
        If m_Filtre = "" Then Me.ChpFiltre.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre0", "*", False)
        If m_Filtre1 = "" Then Me.ChpFiltre1.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre1", "*", False)
        If m_Filtre2 = "" Then Me.ChpFiltre2.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre2", "*", False)
        If m_Filtre3 = "" Then Me.ChpFiltre3.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre3", "*", False)
        ' Example: StartPath = "" and no saved AdvStartPath gives the field m_DirBiblio.
        If m_StartPath = "" Then Me.ChpStartPath.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvStartPath", m_DirBiblio, False)

        ' The two options always come from the registry, unchecked by default, whatever the caller
        ' set.
        Me.OptFolderPath.Checked = GetXRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvOptFolderPath", False)
        Me.OptSubDir.Checked = GetXRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvOptSubDir", False)
    End Sub

    ''' <summary>
    ''' The fields are updated before anything is saved, so a caller reading the properties sees the
    ''' edited values even if a registry write fails.
    ''' </summary>
    Private Sub SetValues()

        m_StartPath = Me.ChpStartPath.Text
        m_Filtre = Me.ChpFiltre.Text
        m_Filtre1 = Me.ChpFiltre1.Text
        m_Filtre2 = Me.ChpFiltre2.Text
        m_Filtre3 = Me.ChpFiltre3.Text

        ' Empty and "*" filters are not added to the recent lists. For example, "*.doc" is
        ' recorded and "*" is skipped.
        If m_Filtre <> "" And m_Filtre <> "*" Then SetRegRecent("SSINSERT\RecentFlt0", m_Filtre, 5)
        If m_Filtre1 <> "" And m_Filtre1 <> "*" Then SetRegRecent("SSINSERT\RecentFlt1", m_Filtre1, 5)
        If m_Filtre2 <> "" And m_Filtre2 <> "*" Then SetRegRecent("SSINSERT\RecentFlt2", m_Filtre2, 5)
        If m_Filtre3 <> "" And m_Filtre3 <> "*" Then SetRegRecent("SSINSERT\RecentFlt3", m_Filtre3, 5)

        ' Unlike the recent lists, the Adv values are saved even when they are empty or "*", so
        ' the next GetValues shows exactly what was left in the fields.
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre0", Me.ChpFiltre.Text, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre1", Me.ChpFiltre1.Text, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre2", Me.ChpFiltre2.Text, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvFiltre3", Me.ChpFiltre3.Text, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvStartPath", Me.ChpStartPath.Text, False)

        SetXRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvOptFolderPath", Me.OptFolderPath.Checked)
        SetXRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "AdvOptSubDir", Me.OptSubDir.Checked)

    End Sub

    ''' <summary>
    ''' The controls exist by Load, so this is the first point where GetValues can fill them.
    ''' </summary>
    Private Sub CFFiltre_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetValues()
    End Sub

    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAppliquer.Click, BtnOk.Click

        ' The buttons are told apart by their control Name, so renaming one makes its click do
        ' nothing here.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                SetValues()
            Case "BtnAppliquer"
                SetValues()
        End Select


    End Sub

    ' Choix du répertoire
    Private Sub ChpDirMatériel_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpStartPath.EditorButtonClick
        ' Cancel starts False. The field changes only if FindPath leaves it False.
        Dim Cancel As Boolean
        ' The browser always opens at the library path, not at the folder in the field.
        Dim InitialPath As String = m_DirBiblio
        Dim STitle As String = "Recherche de dossier SELREVEL"

        Dim FolderPath As String = String.Empty
        FolderPath = FindPath(Cancel, STitle, InitialPath)

        If Not Cancel Then
            ' The chosen folder goes through FormatBiblioFolderPath before it is shown, and
            ' SetValues saves it in that form.
            ChpStartPath.Text = FormatBiblioFolderPath(FolderPath)
        End If
    End Sub

    ''' <summary>
    ''' Resetting to "*" gives the same value GetValues uses when no filter is saved, and SetValues
    ''' keeps it out of the recent lists.
    ''' </summary>
    Private Sub ChpFiltre1_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpFiltre1.EditorButtonClick, ChpFiltre2.EditorButtonClick, ChpFiltre3.EditorButtonClick, ChpFiltre.EditorButtonClick
        Select Case CType(sender, Infragistics.Win.UltraWinEditors.UltraComboEditor).Name
            Case "ChpFiltre"
                ChpFiltre.Text = "*"
            Case "ChpFiltre1"
                ChpFiltre1.Text = "*"
            Case "ChpFiltre2"
                ChpFiltre2.Text = "*"
            Case "ChpFiltre3"
                ChpFiltre3.Text = "*"
        End Select
    End Sub

End Class
