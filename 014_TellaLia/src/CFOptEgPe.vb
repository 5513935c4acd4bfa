' Lets the user pick three layers, Tpe, Eti and Cot, either as drawing layer names with their own
' ACI colors or as CadNorm aliases, and pick a layer-isolation group name. When the form is shown,
' it reads stored values from the current-user registry key SSEGPE and from CsAcCadNormEu. It then
' fills the three combos from the drawing layer collection or the alias collection, and builds
' both the standard and CadNorm item collections without touching the drawing. OK and Apply save
' the settings and push the active mode's collection to the drawing through SetLayers. Option
' Compare Text makes the Select Case tests on control names case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.Windows
Imports SSAcShared.CsLayers
Imports GarriVia
Imports SSAcTools.CsAcCadNormes
Imports SSAcTools.CsAcLayerIsol
Imports RenteNor
Imports MelviBex
Imports MelviBex.CsAcColor
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre
Imports TelreNex.CsAcDatasOleDbServer
Imports System.Windows.Forms.Application

Public Class CFOptEgPe
    ''' <summary>
    ''' Set to True only at the end of a successful Form_Shown. While it is False,
    ''' OptUseCadNorm_CheckedChanged does nothing, so the Checked change made by GetRegValues during
    ''' loading does not refill the combos too early.
    ''' </summary>
    Private FormLoaded As Boolean
    'Standard
    Private m_DwgLayerColl As LayerColl = New LayerColl
    ''' <summary>
    ''' Cleared and refilled with three items by each MajStandardLayers call. A caller holding this
    ''' object through StandardLayerColl sees those changes.
    ''' </summary>
    Private m_StandardColl As LayerColl = New LayerColl
    ''' <summary>
    ''' Standard-mode layer names. They are loaded from CsAcCadNormEu in GetRegValues, then updated
    ''' by combo selection and by SetRegValues.
    ''' </summary>
    Private m_LayerNameTpe As String
    Private m_LayerNameEti As String
    Private m_LayerNameCot As String
    ''' <summary>
    ''' ACI color indexes for the three standard layers. GetRegValues overwrites these initial
    ''' values before the form displays them, and GetColor changes them in standard mode.
    ''' </summary>
    Private m_LayerColorTpe As Int16 = 34
    Private m_LayerColorEti As Int16 = 7
    Private m_LayerColorCot As Int16 = 1
    'Item Standard
    Private m_LayerItemTpe As LayerItem
    Private m_LayerItemEti As LayerItem
    Private m_LayerItemCot As LayerItem
    'CadNorm
    Private m_CadNormLayerColl As LayerColl = New LayerColl
    ''' <summary>
    ''' Alias names for CadNorm mode. They are kept apart from the layer names, so switching modes
    ''' restores each mode's last choices.
    ''' </summary>
    Private m_AliasNameTpe As String
    Private m_AliasNameEti As String
    Private m_AliasNameCot As String
    'Item CadNorm
    Private m_CadNormItemTpe As LayerItem
    Private m_CadNormItemEti As LayerItem
    Private m_CadNormItemCot As LayerItem
    'Fichiers
    Private m_AppPath As String
    Private m_BiblioPath As String
    Private m_DefPathSymbole As String
    ''' <summary>
    ''' Tracks the radio button. GetColor reads it to refuse color picking outside standard mode.
    ''' </summary>
    Private m_TypeCadNorm As TypeCadNorm

    ''' <summary>
    ''' Returns the combo text as shown: an alias name in CadNorm mode, a layer name in standard
    ''' mode.
    ''' </summary>
    Public ReadOnly Property LayerTpe() As String
        Get
            Return LstLayerTpe.Text
        End Get
    End Property
    Public ReadOnly Property LayerEti() As String
        Get
            Return LstLayerEti.Text
        End Get
    End Property
    Public ReadOnly Property LayerCot() As String
        Get
            Return LstLayerCot.Text
        End Get
    End Property
    ''' <summary>
    ''' Returns the stored standard color even while CadNorm mode is active.
    ''' </summary>
    Public ReadOnly Property ColorTpe() As Int16
        Get
            Return m_LayerColorTpe
        End Get
    End Property
    Public ReadOnly Property ColorEti() As Int16
        Get
            Return m_LayerColorEti
        End Get
    End Property
    Public ReadOnly Property ColorCot() As Int16
        Get
            Return m_LayerColorCot
        End Get
    End Property
    Public ReadOnly Property IsolGroupeName() As String
        Get
            Return CbGrpIsol.Text
        End Get
    End Property
    ''' <summary>
    ''' InitLstLayers fills the standard combos from this collection. If it is Nothing or empty, the
    ''' combos are left as they were.
    ''' </summary>
    Public Property DwgLayerColl() As LayerColl
        Get
            Return m_DwgLayerColl
        End Get
        Set(ColLayer As LayerColl)
            m_DwgLayerColl = ColLayer
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the object. The getter returns the live collection that
    ''' MajStandardLayers clears and refills.
    ''' </summary>
    Public Property StandardLayerColl() As LayerColl
        Get
            Return m_StandardColl
        End Get
        Set(ColLayer As LayerColl)
            m_StandardColl = ColLayer
        End Set
    End Property
    ''' <summary>
    ''' Same live-collection behavior as StandardLayerColl, refilled by MajCadNormLayers.
    ''' </summary>
    Public Property CadNormLayerColl() As LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(ColLayer As LayerColl)
            m_CadNormLayerColl = ColLayer
        End Set
    End Property
    '
    ' Form
    ' *******************************************
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Order matters here. Registry values must be loaded before the combos are filled, because
    ''' they become the combo text. Both collections are built without changing the drawing (False)
    ''' before SetValues and ColorLstLayers read the CadNorm items.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Processes pending window messages so the form can paint before the slower
            ' initialisation that follows.
            DoEvents()
            Me.m_AppPath = GetAppPath()
            Me.m_BiblioPath = GetBiblioPath()
            ' Sets OptUseCadNorm.Checked. The CheckedChanged event this raises is ignored because
            ' FormLoaded is still False.
            GetRegValues()
            If OptUseCadNorm.Checked Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If
            ' Builds the CadNorm and standard collections in memory only; MajLayers is False, so
            ' SetLayers is not called.
            MajCadNormLayers(False)
            MajStandardLayers(False)
            SetLstGroupe()
            ColorLstLayers()
            SetValues()
            ' The controls are enabled only once every step has succeeded. On an exception, they
            ' stay disabled and FormLoaded stays False.
            GrpLayers.Enabled = True
            GrpLayerIsol.Enabled = True
            BtnOk.Enabled = True
            BtnAppliquer.Enabled = True
            FormLoaded = True
        Catch Ex As Exception
            ' After this message the form stays open but unusable. OK and Apply remain disabled,
            ' and radio changes are ignored.
            Dim msg As String = "Une erreur c'est produite lors de l'initialisation des Options EP !."
            Dim Title As String = "Initialise les options EP"
            MessageBox.Show(msg & vbCrLf & Ex.Message, Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            '
            Exit Sub
        End Try

    End Sub
    '
    ' Radios Buttons
    ' *******************************************
    Private Sub OptUseCadNorm_CheckedChanged(sender As Object, e As EventArgs) Handles OptUseCadNorm.CheckedChanged
        ' Ignores the Checked change made while loading.
        If FormLoaded Then
            ' Refills the combos for the new mode. SetValues then restores that mode's stored
            ' names.
            m_TypeCadNorm = IIf(OptUseCadNorm.Checked, TypeCadNorm.CN_Alias, TypeCadNorm.Standard)
            If m_TypeCadNorm = TypeCadNorm.CN_Alias Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If
            ' The CadNorm color labels use the items from the last MajCadNormLayers call; they are
            ' not rebuilt here.
            SetValues()
        End If
    End Sub
    '
    ' Combos Layers
    ' *******************************************
    Private Sub Lst_SelectionChanged(sender As Object, e As EventArgs) Handles LstLayerTpe.SelectionChanged, LstLayerEti.SelectionChanged, LstLayerCot.SelectionChanged
        ' One handler serves the three combos and tells them apart by control name.
        Dim Lst As Infragistics.Win.UltraWinEditors.UltraComboEditor = sender
        ' Only the fields of the active mode are updated. The other mode's names stay as they
        ' were, ready for a switch back.
        If OptUseCadNorm.Checked Then
            m_TypeCadNorm = TypeCadNorm.CN_Alias
            Select Case Lst.Name
                Case "LstLayerTpe" : m_AliasNameTpe = Lst.Text
                Case "LstLayerEti" : m_AliasNameEti = Lst.Text
                Case "LstLayerCot" : m_AliasNameCot = Lst.Text
            End Select
        Else
            m_TypeCadNorm = TypeCadNorm.Standard
            Select Case Lst.Name
                Case "LstLayerTpe" : m_LayerNameTpe = Lst.Text
                Case "LstLayerEti" : m_LayerNameEti = Lst.Text
                Case "LstLayerCot" : m_LayerNameCot = Lst.Text
            End Select
        End If
    End Sub
    '
    ' Options GET/SET
    ' *******************************************
    Private Sub SetRegValues()
        ' Saves the mode as a DWORD. Alias names are saved only in CadNorm mode, and layer names
        ' and colors only in standard mode, so the inactive mode's stored values are left
        ' untouched.
        SetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "OptTypeCadNorm", IIf(OptUseCadNorm.Checked, TypeCadNorm.CN_Alias, TypeCadNorm.Standard), False)
        If OptUseCadNorm.Checked Then
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "AliasNameTpe_Eg", LstLayerTpe.Text, False)
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "AliasNameEti_Eg", LstLayerEti.Text, False)
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "AliasNameCot_Eg", LstLayerCot.Text, False)
        Else
            ' Copies the combo text into the fields because the combos are editable in standard
            ' mode. MajStandardLayers, called right after this in BtnClick, then uses the text as
            ' it is now.
            m_LayerNameTpe = LstLayerTpe.Text
            m_LayerNameEti = LstLayerEti.Text
            m_LayerNameCot = LstLayerCot.Text
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "LayerNameTpe_Eg", LstLayerTpe.Text, False)
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "LayerNameEti_Eg", LstLayerEti.Text, False)
            SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "LayerNameCot_Eg", LstLayerCot.Text, False)
            SetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "LayerColorTpe_Eg", m_LayerColorTpe, False)
            SetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "LayerColorEti_Eg", m_LayerColorEti, False)
            SetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "LayerColorCot_Eg", m_LayerColorCot, False)
        End If
        ' These checkbox and group settings are saved in both modes.
        SetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptLayer", OptLayerEu.Checked, False)
        SetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptLayerEti", OptLayerEtiq.Checked, False)
        SetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptSetColor", OptSetColor.Checked, False)
        SetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "GrpLyIsolName", CbGrpIsol.Text, False)
    End Sub
    Private Sub GetRegValues()
        ' Defaults to CN_Alias when nothing is stored. CN_Compose also checks the CadNorm radio,
        ' and m_TypeCadNorm keeps that value until the radio changes.
        m_TypeCadNorm = GetRegDWORD(RegRootKey.CurrentUser, "SSEGPE", "OptTypeCadNorm", TypeCadNorm.CN_Alias, False)
        Select Case m_TypeCadNorm
            Case TypeCadNorm.Standard : OptUseCadNorm.Checked = False
            Case TypeCadNorm.CN_Alias : OptUseCadNorm.Checked = True
            Case TypeCadNorm.CN_Compose : OptUseCadNorm.Checked = True
        End Select
        ' Names, aliases and colors for both modes are taken from a CsAcCadNormEu built for
        ' PrfType.EG, not read from the registry here.
        Dim CadNormEu As New CsAcCadNormEu(PrfType.EG)
        m_LayerNameTpe = CadNormEu.LayerNameTpe
        m_LayerNameEti = CadNormEu.LayerNameEti
        m_LayerNameCot = CadNormEu.LayerNameCot
        m_AliasNameTpe = CadNormEu.AliasNameTpe
        m_AliasNameEti = CadNormEu.AliasNameEti
        m_AliasNameCot = CadNormEu.AliasNameCot
        m_LayerColorTpe = CadNormEu.LayerColorTpe
        m_LayerColorEti = CadNormEu.LayerColorEti
        m_LayerColorCot = CadNormEu.LayerColorCot
        CadNormEu = Nothing
        ' The three checkboxes default to True, and the group name defaults to "PRFEG".
        OptLayerEu.Checked = GetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptLayer", True)
        OptLayerEtiq.Checked = GetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptLayerEti", True)
        OptSetColor.Checked = GetRegBOOL(RegRootKey.CurrentUser, "SSEGPE", "OptSetColor", True)
        CbGrpIsol.Text = GetRegSZ(RegRootKey.CurrentUser, "SSEGPE", "GrpLyIsolName", "PRFEG", False)
    End Sub
    ''' <summary>
    ''' Switches the layer group's look and behavior to the active mode and puts that mode's stored
    ''' names into the combos.
    ''' </summary>
    Private Sub SetValues()
        If OptUseCadNorm.Checked Then
            With GrpLayers
                .Text = "CadNorm"
                .HeaderAppearance.BackColor = Color.FromArgb(0, 192, 0)
                .HeaderAppearance.BackColor2 = Color.FromArgb(128, 255, 128)
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.SignaturePlate

            End With
            ' In CadNorm mode the color labels show the CadNorm items' colors and cannot be
            ' edited; GetColor also exits in this mode. The combos are limited to their list of
            ' aliases.
            LblColorTpe.Cursor = Cursors.No
            LblColorEti.Cursor = Cursors.No
            LblColorCot.Cursor = Cursors.No
            LstLayerTpe.LimitToList = True
            LstLayerEti.LimitToList = True
            LstLayerCot.LimitToList = True
            LstLayerTpe.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            LstLayerEti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            LstLayerCot.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
            LstLayerTpe.Text = m_AliasNameTpe
            LstLayerEti.Text = m_AliasNameEti
            LstLayerCot.Text = m_AliasNameCot
            LblColorTpe.BackColor = ACIToSysColor(m_CadNormItemTpe.ColorIndex)
            LblColorEti.BackColor = ACIToSysColor(m_CadNormItemEti.ColorIndex)
            LblColorCot.BackColor = ACIToSysColor(m_CadNormItemCot.ColorIndex)
        Else
            With GrpLayers
                .Text = "Calques"
                .HeaderAppearance.BackColor = Nothing
                .HeaderAppearance.BackColor2 = Nothing
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            End With
            ' In standard mode the combos accept typed layer names, and clicking a label opens the
            ' color dialog.
            LblColorTpe.Cursor = Cursors.Hand
            LblColorEti.Cursor = Cursors.Hand
            LblColorCot.Cursor = Cursors.Hand
            LstLayerTpe.LimitToList = False
            LstLayerEti.LimitToList = False
            LstLayerCot.LimitToList = False
            LstLayerTpe.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            LstLayerEti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            LstLayerCot.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            LstLayerTpe.Text = m_LayerNameTpe
            LstLayerEti.Text = m_LayerNameEti
            LstLayerCot.Text = m_LayerNameCot
            LblColorTpe.BackColor = ACIToSysColor(m_LayerColorTpe)
            LblColorEti.BackColor = ACIToSysColor(m_LayerColorEti)
            LblColorCot.BackColor = ACIToSysColor(m_LayerColorCot)
        End If
    End Sub
    '
    ' Boutons
    ' *******************************************
    Private Sub BtnClick(sender As Object, e As EventArgs) Handles BtnAppliquer.Click, BtnOk.Click, BtnAnnuler.Click
        ' Cancel saves nothing. OK and Apply save the settings, rebuild only the active mode's
        ' collection and apply it to the drawing. Apply also refreshes the combo shading, since
        ' the form stays open.
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnAnnuler" : Exit Sub
            Case "BtnOk" : SetRegValues() : If OptUseCadNorm.Checked Then MajCadNormLayers(True) Else MajStandardLayers(True)
            Case "BtnAppliquer"
                SetRegValues()
                If OptUseCadNorm.Checked Then MajCadNormLayers(True) Else MajStandardLayers(True)
                ColorLstLayers()
        End Select
    End Sub
    '
    ' Labels Colors GET/SET
    ' *******************************************
    Private Sub GetColor(sender As Object, e As EventArgs) Handles LblColorTpe.Click, LblColorEti.Click, LblColorCot.Click
        ' ColorIndex starts at 0. If a sender name matches no case, the second Select also matches
        ' nothing, so no field changes.
        Dim ColorIndex As Int16
        If m_TypeCadNorm <> TypeCadNorm.Standard Then
            Exit Sub
        End If
        With CType(sender, Label)
            Select Case .Name
                Case "LblColorTpe" : ColorIndex = GetDlgColor(m_LayerColorTpe)
                Case "LblColorEti" : ColorIndex = GetDlgColor(m_LayerColorEti)
                Case "LblColorCot" : ColorIndex = GetDlgColor(m_LayerColorCot)
            End Select
            ' GetDlgColor returns -1 to mean keep the current color.
            If ColorIndex <> -1 Then
                Select Case .Name
                    Case "LblColorTpe" : m_LayerColorTpe = ColorIndex : LblColorTpe.BackColor = ACIToSysColor(ColorIndex)
                    Case "LblColorEti" : m_LayerColorEti = ColorIndex : LblColorEti.BackColor = ACIToSysColor(ColorIndex)
                    Case "LblColorCot" : m_LayerColorCot = ColorIndex : LblColorCot.BackColor = ACIToSysColor(ColorIndex)
                End Select
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the AutoCAD color dialog on the ACI tab, preset to the given index, without ByBlock or
    ''' ByLayer. The index is read from .Color after the dialog closes, whichever button closed it.
    ''' An exception shows a message and returns -1.
    ''' </summary>
    Private Function GetDlgColor(ACIColor As Int16) As Int16
        Dim DlgColor As New Autodesk.AutoCAD.Windows.ColorDialog
        Dim ColorIndex As Int16 = -1
        Try
            With DlgColor
                .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, ACIColor)
                .IncludeByBlockByLayer = False
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .ShowDialog()
                ' Index 0 (ByBlock) is turned into -1, so GetColor treats it as no change.
                If .Color.ColorIndex <> 0 Then
                    ColorIndex = .Color.ColorIndex
                Else
                    ColorIndex = -1
                End If
            End With
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
        Return ColorIndex
    End Function
    '
    ' Groupe Buttons
    ' ------------------------
    Private Sub BtnLyIsolDlg_Click(sender As Object, e As EventArgs) Handles BtnLyIsolDlg.Click
        ' Reuses the shared dialog while it exists. The Closed handler added here resets it to
        ' Nothing, so the next click creates and wires a new one.
        If ObjAwLayerIsol Is Nothing Then
            ObjAwLayerIsol = New CFLayerIsol
            AddHandler CType(ObjAwLayerIsol, Form).Closed, AddressOf CFLayerIsol_Closed
        End If
        Try
            With ObjAwLayerIsol
                .FormShowMode = frmShowMode.ASDialog
                ' Passes the shared datasets, connection and XML file from ObjAcDatasServer to the
                ' dialog before showing it.
                .DataType = ObjAcDatasServer.DataType
                .DataSetDatas = SharedDsAcLyIsol
                .DataSetCadNorm = SharedDsAcCadNorm
                .DataConnection = ObjAcDatasServer.Connection
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
                .LayerColl = LstLayers(False, False)
                .DialogOnly = False

                ' Keeps a Form reference so DialogResult can be read once the modal dialog
                ' returns.
                Dim DlgIsol As Form = CType(ObjAwLayerIsol, Form)
                ShowModalDialog(ObjAwLayerIsol)
                ' Only OK copies the chosen group into CbGrpIsol; other results leave it
                ' unchanged.
                Select Case DlgIsol.DialogResult
                    Case Windows.Forms.DialogResult.OK : CbGrpIsol.Text = .GroupeSelected
                    Case Windows.Forms.DialogResult.None
                    Case Windows.Forms.DialogResult.Cancel
                End Select
            End With
        Catch Ex As Exception
            MessageBox.Show("Erreur Gestion des isolations de Calques !." & vbCrLf & Ex.Message, "Gestion des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the shared reference so a closed dialog is never reused.
    ''' </summary>
    Private Sub CFLayerIsol_Closed(sender As Object, e As EventArgs)
        ObjAwLayerIsol = Nothing
    End Sub
    '
    ' Init Listes de calques
    ' **********************************************************************
    Private Sub InitLstLayers()
        Try
            If m_DwgLayerColl IsNot Nothing AndAlso m_DwgLayerColl.Count > 0 Then
                Dim LayerItem As LayerItem
                Dim I As Integer
                With LstLayerTpe
                    .Items.Clear()
                    ' Items(I) is the item just added, because the list was cleared first.
                    For I = 0 To m_DwgLayerColl.Count - 1
                        LayerItem = m_DwgLayerColl(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next
                    .Text = m_LayerNameTpe
                End With
                With LstLayerEti
                    .Items.Clear()
                    For I = 0 To m_DwgLayerColl.Count - 1
                        LayerItem = m_DwgLayerColl(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next
                    .Text = m_LayerNameEti
                End With
                With LstLayerCot
                    .Items.Clear()
                    For I = 0 To m_DwgLayerColl.Count - 1
                        LayerItem = m_DwgLayerColl(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next
                    .Text = m_LayerNameCot
                End With
            End If
        Catch Ex As Exception
        End Try
    End Sub
    '
    ' Standard
    ' *******************************************
    Private Sub MajStandardLayers(MajLayers As Boolean)
        ' Builds exactly three items: thawed, on, unlocked, Continuous linetype, using the stored
        ' names and colors. Since Count is always 3, only MajLayers decides whether SetLayers
        ' runs.
        m_StandardColl.Clear()
        Dim LayerItem As New LayerItem
        With LayerItem
            .LayerName = m_LayerNameTpe
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorTpe
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(LayerItem)
        LayerItem = New LayerItem
        With LayerItem
            .LayerName = m_LayerNameEti
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorEti
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(LayerItem)
        LayerItem = New LayerItem
        With LayerItem
            .LayerName = m_LayerNameCot
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorCot
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(LayerItem)
        If m_StandardColl.Count > 0 AndAlso MajLayers Then
            ' OptSetColor is passed to SetLayers together with the collection.
            SetLayers(m_StandardColl, OptSetColor.Checked)
        End If
    End Sub
    ''' <summary>
    ''' Shades each combo white when the layer exists in the drawing and light gray otherwise. In
    ''' CadNorm mode the layer name comes from the resolved CadNorm item, because the combo holds an
    ''' alias. After Apply, this reflects the drawing as SetLayers left it.
    ''' </summary>
    Private Sub ColorLstLayers()
        If ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemTpe.LayerName, LstLayerTpe.Text)) Then
            LstLayerTpe.Appearance.BackColor = Color.White
        Else
            LstLayerTpe.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
        If ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemEti.LayerName, LstLayerEti.Text)) Then
            LstLayerEti.Appearance.BackColor = Color.White
        Else
            LstLayerEti.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
        If ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemCot.LayerName, LstLayerCot.Text)) Then
            LstLayerCot.Appearance.BackColor = Color.White
        Else
            LstLayerCot.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub
    '
    ' Init Listes d'Alias CadNorm
    ' **********************************************************************
    Private Sub InitLstAliasCadNorm()
        Dim CadNormItem As LayerItem
        Dim CadNormLayerColl As LayerColl = GetAliasLayerColl(String.Empty)
        Dim I As Integer
        Try
            If CadNormLayerColl IsNot Nothing AndAlso CadNormLayerColl.Count > 0 Then
                With LstLayerTpe
                    .Items.Clear()
                    For I = 0 To CadNormLayerColl.Count - 1
                        CadNormItem = CadNormLayerColl(I)
                        .Items.Add(CadNormItem.AliasName)
                        .Items(I).Appearance.Image = CadNormItem.ColorBitmap
                    Next
                    .Text = m_AliasNameTpe
                End With
                With LstLayerEti
                    .Items.Clear()
                    For I = 0 To CadNormLayerColl.Count - 1
                        CadNormItem = CadNormLayerColl(I)
                        .Items.Add(CadNormItem.AliasName)
                        .Items(I).Appearance.Image = CadNormItem.ColorBitmap
                    Next
                    .Text = m_AliasNameEti
                End With
                With LstLayerCot
                    .Items.Clear()
                    For I = 0 To CadNormLayerColl.Count - 1
                        CadNormItem = CadNormLayerColl(I)
                        .Items.Add(CadNormItem.AliasName)
                        .Items(I).Appearance.Image = CadNormItem.ColorBitmap
                    Next
                    .Text = m_AliasNameCot
                End With
            End If
        Catch Ex As Exception
        End Try
    End Sub
    '
    ' CadNorm
    ' *******************************************
    Private Sub MajCadNormLayers(MajLayers As Boolean)
        ' Resolves each alias with GetAliasLayer, passing the matching standard name and color,
        ' and keeps the three items for SetValues and ColorLstLayers. SetLayers is called only
        ' when MajLayers is True.
        m_CadNormLayerColl.Clear()
        m_CadNormItemTpe = GetAliasLayer(m_AliasNameTpe, m_LayerNameTpe, m_LayerColorTpe, TypeCadNorm.CN_Alias, False)
        m_CadNormLayerColl.add(m_CadNormItemTpe)
        m_CadNormItemEti = GetAliasLayer(m_AliasNameEti, m_LayerNameEti, m_LayerColorEti, TypeCadNorm.CN_Alias, False)
        m_CadNormLayerColl.add(m_CadNormItemEti)
        m_CadNormItemCot = GetAliasLayer(m_AliasNameCot, m_LayerNameCot, m_LayerColorCot, TypeCadNorm.CN_Alias, False)
        m_CadNormLayerColl.add(m_CadNormItemCot)
        If m_CadNormLayerColl.Count > 0 AndAlso MajLayers Then
            SetLayers(m_CadNormLayerColl, OptSetColor.Checked)
        End If
    End Sub
    '
    ' Isolation
    ' *********************************************
    Private Sub SetLstGroupe()
        ' Binds the group combo to the table of group names returned by GetTblGroupesName.
        With CbGrpIsol
            .DataSource = GetTblGroupesName()
        End With
    End Sub
End Class
