' A dialog that gathers the settings for saving drawing objects as a symbol: a base point, a
' target folder, a symbol name and whether to store it as a block or as a file. Before showing the
' form, the caller fills the base point, the selection count and BtnResult. Form_Shown then either
' restores the user's last settings from the HKCU registry section or just shows a point that was
' picked. Each button click leaves an action in BtnResult for the caller. OK copies folder, name,
' scope and save mode into the public properties and saves the dialog state. With Option Compare
' Text, string equality and Select Case on strings ignore case.
Option Compare Text
Imports System.Windows.Forms
Imports MelviBex

Public Class CFAcSymbole

    ''' <summary>
    ''' Registry section under HKCU holding every saved option of this dialog; the recent-folder
    ''' list lives in its RECENT subkey.
    ''' </summary>
    Private Const REG_SECTION_CSYMBOLE As String = "SSCSYMBOLE"

    ' Propriétés membres ----------------------------------------------------

    Private m_PtBaseX As Double
    Private m_PtBaseY As Double
    Private m_PtBaseZ As Double
    Private m_OptInsBase As Boolean


    ''' <summary>
    ''' Folder in use; saved as "LastDir" and pushed to the front of the recent list.
    ''' </summary>
    Private m_LastDir As String ' gestion du dossier courant
    Private m_DirBiblio As String
    ''' <summary>
    ''' Folder captured when LstDossier gains focus; Validating compares typed text against it and
    ''' restores it when the input is rejected.
    ''' </summary>
    Private m_HldDirBiblio As String
    Private m_OptAllDrawing As Boolean

    Private m_SelectionCount As Integer

    Private m_BtnResult As acsBtnResult
    Private m_SaveIn As acsSaveIn
    Private m_SymbolPath As String
    Private m_SymbolName As String

    ''' <summary>
    ''' Validating runs its checks only while this is False and always resets it to False before
    ''' returning.
    ''' </summary>
    Private EnabledEvent As Boolean

    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub
    Public Property PtBaseX() As Double
        Get
            Return m_PtBaseX
        End Get
        Set(ByVal Value As Double)
            m_PtBaseX = Value
        End Set
    End Property
    Public Property PtBaseY() As Double
        Get
            Return m_PtBaseY
        End Get
        Set(ByVal Value As Double)
            m_PtBaseY = Value
        End Set
    End Property
    Public Property PtBaseZ() As Double
        Get
            Return m_PtBaseZ
        End Get
        Set(ByVal Value As Double)
            m_PtBaseZ = Value
        End Set
    End Property
    Public Property OptionInsBase() As Boolean
        Get
            Return m_OptInsBase
        End Get
        Set(ByVal Value As Boolean)
            m_OptInsBase = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given and returned through CsFileFolder.AddDirSep.
    ''' </summary>
    Public Property SymbolPath() As String
        Get
            Return CsFileFolder.AddDirSep(m_SymbolPath)
        End Get
        Set(ByVal Value As String)
            m_SymbolPath = Value
        End Set
    End Property
    Public Property SymbolName() As String
        Get
            Return m_SymbolName
        End Get
        Set(ByVal Value As String)
            m_SymbolName = Value
        End Set
    End Property
    Public Property AllDrawing() As Boolean
        Get
            Return m_OptAllDrawing
        End Get
        Set(ByVal Value As Boolean)
            m_OptAllDrawing = Value
        End Set
    End Property
    Public Property BtnResult() As acsBtnResult
        Get
            Return m_BtnResult
        End Get
        Set(ByVal Value As acsBtnResult)
            m_BtnResult = Value
        End Set
    End Property
    Public Property SaveIn() As acsSaveIn
        Get
            Return m_SaveIn
        End Get
        Set(ByVal Value As acsSaveIn)
            m_SaveIn = Value
        End Set
    End Property
    Public Property SelectionCount() As Integer
        Get
            Return m_SelectionCount
        End Get
        Set(ByVal Value As Integer)
            m_SelectionCount = Value
        End Set
    End Property

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    '-------------------------------------------------------------------------------
    ' Procedure	: Form_Shown
    ' Date		: 07/04/2013
    '-------------------------------------------------------------------------------
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Processes pending window messages before the fields are filled.
        System.Windows.Forms.Application.DoEvents()
        ' None means a first display, so saved settings are reloaded and the name rebuilt.
        ' PickPointBase redisplays the stored coordinates without reloading the registry, so other
        ' edits survive. Any other result leaves the fields untouched.
        Select Case m_BtnResult
            Case acsBtnResult.None
                GetRegValues()
                SetSymboleName()
            Case acsBtnResult.PickPointBase
                ChpX.Text = m_PtBaseX.ToString
                ChpY.Text = m_PtBaseY.ToString
                ChpZ.Text = m_PtBaseZ.ToString
        End Select
        ' For example, a count of 3 shows "3 object(s) sélectionné(s)".
        If m_SelectionCount = 0 Then
            LblSelectionCount.Text = "Aucune Sélection"
        Else
            LblSelectionCount.Text = m_SelectionCount.ToString + " object(s) sélectionné(s)"
        End If
    End Sub

    ''' <summary>
    ''' Persists the current control state; called by Appliquer, by OK and after a folder is
    ''' browsed. The save mode is stored as its option index.
    ''' </summary>
    Private Sub SetRegValues()
        Call CsRegistre.SetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptDirBiblio", OptDirBiblio.Checked, False)
        Call CsRegistre.SetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "LastDir", m_LastDir, False)
        Call CsRegistre.SetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Filtre", ChpFiltre.Text, False)
        Call CsRegistre.SetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Name", ChpName.Text, False)
        Call CsRegistre.SetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Vue", CbVue.Text, False)
        Call CsRegistre.SetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Dimension", ChpDimension.Text, False)
        Call CsRegistre.SetRegDWORD(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptSave", OptSave.CheckedIndex, False)
        Call CsRegistre.SetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptAlls", OptAlls.Checked, False)
        Call CsRegistre.SetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptInsBase", OptInsBase.Checked, False)
    End Sub

    ''' <summary>
    ''' Defaults apply when a value is absent: view "D", save index 1 (file), whole drawing and
    ''' insert at base point both checked, library option unchecked. Assigning the Checked values
    ''' can raise the CheckedChanged handlers, which enable or disable the dependent controls.
    ''' </summary>
    Private Sub GetRegValues()
        ChpFiltre.Text = CsRegistre.GetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Filtre", "", False)
        ChpName.Text = CsRegistre.GetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Name", "", False)
        CbVue.Text = CsRegistre.GetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Vue", "D", False)
        ChpDimension.Text = CsRegistre.GetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "Dimension", "", False)
        OptSave.CheckedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptSave", 1, False)
        OptAlls.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptAlls", True)
        OptInsBase.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptInsBase", True)
        OptDirBiblio.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "OptDirBiblio", False)
        GetRegDirBiblio()
        InitLstDossier()
    End Sub

    ''' <summary>
    ''' Both branches fall back to the library path when the stored LastDir folder no longer exists.
    ''' Only with OptDirBiblio checked and the library folder also missing is m_DirBiblio cleared.
    ''' </summary>
    Private Sub GetRegDirBiblio()
        m_DirBiblio = CsFileFolder.GetBiblioPath()
        m_LastDir = CsRegistre.GetRegSZ(RegRootKey.HKCU, REG_SECTION_CSYMBOLE, "LastDir", CsFileFolder.GetBiblioPath, False)
        If Not System.IO.Directory.Exists(m_LastDir) Then
            If OptDirBiblio.Checked Then
                m_LastDir = CsFileFolder.GetBiblioPath
                If Not System.IO.Directory.Exists(m_LastDir) Then
                    m_DirBiblio = ""
                    Exit Sub
                End If
            Else
                m_LastDir = CsFileFolder.GetBiblioPath
            End If
        End If
    End Sub

    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnAppliquer.Click, _
                                                                                              BtnOk.Click, BtnSelect.Click, BtnPickPointBase.Click
        ' All five buttons share this handler and are told apart by control name.
        Dim hldbtn As Infragistics.Win.Misc.UltraButton = sender

        ' Reset first, so only Select and PickPointBase leave a non-None result; OK, Appliquer and
        ' Annuler all end with None.
        m_BtnResult = acsBtnResult.None
        Select Case hldbtn.Name
            Case "BtnAppliquer"
                Call SetRegValues()
            Case "BtnOk"
                Call SetRegValues()
                m_SymbolPath = LstDossier.Text
                m_SymbolName = ChpSymbolName.Text
                m_OptAllDrawing = OptAlls.Checked
                ' Index 0 saves as a block and 1 as a file; any other index keeps the previous
                ' SaveIn value.
                Select Case OptSave.CheckedIndex
                    Case 0
                        m_SaveIn = acsSaveIn.Block
                    Case 1
                        m_SaveIn = acsSaveIn.File
                End Select
            Case "BtnAnnuler"
                ' rien à faire
            Case "BtnSelect"
                m_BtnResult = acsBtnResult.eSelect
            Case "BtnPickPointBase"
                m_BtnResult = acsBtnResult.PickPointBase
        End Select
    End Sub
    ''' <summary>
    ''' After switching the casing of the three name parts, the composed symbol name is rebuilt.
    ''' </summary>
    Private Sub OptUpper_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OptUpper.CheckedChanged
        If OptUpper.Checked Then
            ChpFiltre.CharacterCasing = CharacterCasing.Upper
            ChpName.CharacterCasing = CharacterCasing.Upper
            ChpDimension.CharacterCasing = CharacterCasing.Upper
        Else
            ChpFiltre.CharacterCasing = CharacterCasing.Normal
            ChpName.CharacterCasing = CharacterCasing.Normal
            ChpDimension.CharacterCasing = CharacterCasing.Normal
        End If

        SetSymboleName()
    End Sub
    ''' <summary>
    ''' Choosing objects only makes sense when the whole drawing is not used.
    ''' </summary>
    Private Sub OptAlls_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OptAlls.CheckedChanged
        BtnSelect.Enabled = Not OptAlls.Checked
        LblSelection.Enabled = Not OptAlls.Checked
    End Sub
    ''' <summary>
    ''' Coordinates are refreshed from the stored point in both states. They and the pick button are
    ''' editable only when the insertion base option is off.
    ''' </summary>
    Private Sub OptInsBase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OptInsBase.CheckedChanged
        m_OptInsBase = OptInsBase.Checked
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString
        ChpX.Enabled = Not m_OptInsBase
        ChpY.Enabled = Not m_OptInsBase
        ChpZ.Enabled = Not m_OptInsBase
        BtnPickPointBase.Enabled = Not m_OptInsBase
    End Sub
    ''' <summary>
    ''' The label follows the save mode: symbol name for a block, file name for a file.
    ''' </summary>
    Private Sub OptSave_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OptSave.ValueChanged
        Select Case OptSave.CheckedIndex
            Case 0
                LblSymbolName.Text = "Nom du Symbole"
            Case 1
                LblSymbolName.Text = "Nom du Fichier"
        End Select
    End Sub
    ''' <summary>
    ''' Puts the last folder in the combo and runs the Validating handler directly; the Cancel flag
    ''' it may set is ignored. On the first load m_HldDirBiblio is still Nothing unless
    ''' LstDossier_Enter has run, so the handler's checks are skipped then.
    ''' </summary>
    Private Sub InitLstDossier()
        GetRegDirBiblio()
        LstDossier.Text = m_LastDir
        Dim Cancel As New System.ComponentModel.CancelEventArgs
        LstDossier_Validating(LstDossier, Cancel)
        SetRecent()
    End Sub
    ''' <summary>
    ''' Does nothing while m_LastDir is empty. Otherwise it records the folder in the registry list
    ''' (a size of 20 is passed), reloads the combo items from that list and restores the combo text
    ''' afterwards.
    ''' </summary>
    Private Sub SetRecent()
        If m_LastDir <> "" Then
            Call CsRegistre.SetRegRecent(System.IO.Path.Combine(REG_SECTION_CSYMBOLE, "RECENT"), m_LastDir, 20)
            LstDossier.Items.Clear()
            Dim RecentList As ArrayList = CsRegistre.GetRegRecent(System.IO.Path.Combine(REG_SECTION_CSYMBOLE, "RECENT"))
            If RecentList.Count > 0 Then
                Dim i As Integer
                For i = 0 To RecentList.Count - 1
                    LstDossier.Items.Add(RecentList.Item(i))
                Next i
            End If
            LstDossier.Text = m_LastDir
        End If
    End Sub
    '--------------------------------------------------------------------------
    Private Sub BtnDossierClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOpenDossier.Click
        ' With the library option the browser starts in the library folder; otherwise it gets an
        ' empty start folder. An accepted choice becomes the current folder, is added to the
        ' recent list and is saved to the registry at once.
        Dim Canceled As Boolean
        Dim InitalDir As String = ""
        Dim DialogTitle As String = "Recherche de Dossiers"
        Dim retDir As String = String.Empty

        If OptDirBiblio.Checked Then
            InitalDir = CsFileFolder.GetBiblioPath
        Else
            Call GetRegDirBiblio()
            InitalDir = ""
        End If
        retDir = CsFileFolder.FindPath(Canceled, DialogTitle, InitalDir)
        If Not Canceled Then
            LstDossier.Value = retDir
            m_LastDir = LstDossier.Text
            Call SetRecent()

            Call SetRegValues()
        End If
    End Sub
    ''' <summary>
    ''' Snapshot taken on focus so Validating can detect a change and revert to it.
    ''' </summary>
    Private Sub LstDossier_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDossier.Enter
        m_LastDir = LstDossier.Text
        m_HldDirBiblio = m_LastDir
    End Sub

    Private Sub LstDossier_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDossier.SelectionChanged

    End Sub
    ''' <summary>
    ''' Example with held folder "C:\A". Typing "c:\a" is treated as unchanged. An existing "C:\B"
    ''' is accepted, and the held value becomes the library path. A missing folder shows an error,
    ''' keeps focus through e.Cancel and restores "C:\A". Empty text is reverted the same way
    ''' without a message.
    ''' </summary>
    Private Sub LstDossier_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LstDossier.Validating
        If Not EnabledEvent Then
            If Not m_HldDirBiblio Is Nothing Then
                If LstDossier.Text <> "" Then
                    If LstDossier.Text.ToLower <> m_HldDirBiblio.ToLower Then
                        If System.IO.Directory.Exists(LstDossier.Text) Then
                            m_LastDir = LstDossier.Text
                            m_HldDirBiblio = m_DirBiblio
                            EnabledEvent = True
                            Call SetRecent()
                        Else
                            System.Windows.Forms.MessageBox.Show("le dossier <" & LstDossier.Text & "> n'existe pas !.", "Dossier", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                            e.Cancel = True
                            LstDossier.Text = m_HldDirBiblio
                        End If
                    End If
                Else
                    e.Cancel = True
                    LstDossier.Text = m_HldDirBiblio
                End If
            End If
        End If
        EnabledEvent = False
    End Sub
    ''' <summary>
    ''' The symbol name is rebuilt whenever one of its four parts is validated or the view selection
    ''' changes.
    ''' </summary>
    Private Sub ChpFiltre_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChpName.Validated, CbVue.Validated, CbVue.SelectionChanged, _
                                                                                                         ChpDimension.Validated, ChpFiltre.Validated
        Call SetSymboleName()

    End Sub
    ''' <summary>
    ''' Parts are concatenated without separators: filter "AB", name "VALVE", view "D", dimension
    ''' "50" give "ABVALVED50". Nothing is rebuilt while no view value is set.
    ''' </summary>
    Private Sub SetSymboleName()
        If Not CbVue.Value Is Nothing Then
            ChpSymbolName.Text = ChpFiltre.Text & ChpName.Text & CbVue.Value.ToString & ChpDimension.Text
        End If
    End Sub

End Class
