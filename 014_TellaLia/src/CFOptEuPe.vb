' Options dialog for the Eu layer settings. It lets the user pick three layers (Tpe, Eti, Cot),
' their colours and a layer-isolation group name, either as free layer names with ACI colours or
' as CadNorm aliases. When the form is shown, it reads saved settings under HKEY_CURRENT_USER
' "SSEUPE" and defaults from CsAcCadNormEu. It then fills the three combo boxes from the drawing's
' layers or from the alias list, builds both layer collections without touching the drawing, and
' applies the look of the current mode. OK and Appliquer write the settings back to the registry
' and push the current mode's collection to the drawing through CsLayers.SetLayers. The m_ name,
' alias and colour fields are the shared state: list selections and colour clicks write them, and
' the builders and getters read them.
Option Compare Text
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc

Imports MelviBex
Imports GarriVia
Imports RenteNor
Imports LorbeNia

''' <summary>
''' The caller supplies the drawing's layers through DwgLayerColl before the form is shown, because
''' the Shown handler fills the standard-mode lists from that collection.
''' </summary>
Public Class CFOptEuPe

#Region " Propriétés "

    ''' <summary>
    ''' Set only at the very end of a successful Shown handler. OptUseCadNorm_CheckedChanged ignores
    ''' events until then, so the Checked assignment in GetRegValues does not rebuild the lists too
    ''' early.
    ''' </summary>
    Private FormLoaded As Boolean

    ''' <summary>
    ''' Source of the standard-mode combo items. When it is Nothing or empty, InitLstLayers leaves
    ''' the three lists exactly as they were.
    ''' </summary>
    Private m_DwgLayerColl As LayerColl = New LayerColl
    ''' <summary>
    ''' Rebuilt from scratch with three items on every MajStandardLayers call.
    ''' </summary>
    Private m_StandardColl As LayerColl = New LayerColl
    ''' <summary>
    ''' Rebuilt from scratch with three alias items on every MajCadNormLayers call.
    ''' </summary>
    Private m_CadNormLayerColl As LayerColl = New LayerColl

    Private m_LayerNameTpe As String
    Private m_LayerNameEti As String
    Private m_LayerNameCot As String

    ''' <summary>
    ''' These initial values are overwritten in GetRegValues by CsAcCadNormEu's colours before
    ''' anything reads them. After that they change only through a colour-label click.
    ''' </summary>
    Private m_LayerColorTpe As Int16 = 34
    Private m_LayerColorEti As Int16 = 7
    Private m_LayerColorCot As Int16 = 1

    Private m_LayerItemTpe As LayerItem
    Private m_LayerItemEti As LayerItem
    Private m_LayerItemCot As LayerItem

    ''' <summary>
    ''' The selected CadNorm alias for each role. Lst_SelectionChanged keeps these current, and
    ''' MajCadNormLayers reads them instead of the list text.
    ''' </summary>
    Private m_AliasNameTpe As String
    Private m_AliasNameEti As String
    Private m_AliasNameCot As String

    ''' <summary>
    ''' Filled by MajCadNormLayers. SetValues and ColorLstLayers read their ColorIndex and LayerName
    ''' in CadNorm mode, so MajCadNormLayers must run before either of them.
    ''' </summary>
    Private m_CadNormItemTpe As LayerItem
    Private m_CadNormItemEti As LayerItem
    Private m_CadNormItemCot As LayerItem

    Private m_AppPath As String
    Private m_BiblioPath As String
    Private m_DefPathSymbole As String
    ''' <summary>
    ''' Can hold CsCadNorm when that value is read from the registry. Only CsAtNorm lets GetColor
    ''' open the colour dialog.
    ''' </summary>
    Private m_TypeCadNorm As TypeCadNorm

    Public Property DwgLayerColl() As LayerColl
        Get
            Return m_DwgLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_DwgLayerColl = Value
        End Set
    End Property

    Public Property StandardLayerColl() As LayerColl
        Get
            Return m_StandardColl
        End Get
        Set(ByVal Value As LayerColl)
            m_StandardColl = Value
        End Set
    End Property

    Public Property CadNormLayerColl() As LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            m_CadNormLayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the combo text as it stands. In CadNorm mode this is the alias name, not the layer
    ''' name.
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
    ''' Returns the standard-mode colour field, even in CadNorm mode, where the applied colour comes
    ''' from the alias item instead.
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

    ''' <summary>
    ''' The isolation group name, either typed, chosen from the bound table, or returned by the
    ''' isolation dialog.
    ''' </summary>
    Public ReadOnly Property IsolGroupeName As String
        Get
            Return CbGrpIsol.Text
        End Get
    End Property

#End Region

#Region " Méthodes "

#Region " Méthodes Privées "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CFOptEuPe_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The order of the steps matters: settings first, then lists, then collections, then the
        ' mode-specific look that reads both.
        Try
            ' Lets pending window messages, such as painting the newly shown form, be processed
            ' before the loading work starts.
            Application.DoEvents()

            m_AppPath = CsFileFolder.GetAppPath
            m_BiblioPath = CsFileFolder.GetBiblioPath

            ' Must come first: it sets OptUseCadNorm and every name, alias and colour field that
            ' the following steps read.
            Call GetRegValues()

            If OptUseCadNorm.Checked Then
                Call InitLstAliasCadNorm()
            Else
                Call InitLstLayers()
            End If

            ' Both collections are built with False, so the drawing is not changed. The CadNorm
            ' call also fills m_CadNormItemTpe/Eti/Cot, which SetValues and ColorLstLayers
            ' dereference below.
            Call MajCadNormLayers(False)
            Call MajStandardLayers(False)

            Call SetLstGroupe()
            Call ColorLstLayers()

            Call SetValues()

            ' These controls are enabled only after every step has succeeded. An exception skips
            ' them and leaves FormLoaded False, so later mode toggles are ignored.
            GrpLayers.Enabled = True
            GrpLayerIsol.Enabled = True
            BtnOk.Enabled = True
            BtnAppliquer.Enabled = True

            FormLoaded = True
        Catch ex As System.Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation des Options EU !." & vbCrLf & ex.Message, _
            "Initialise les options EU", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the mode first, then only the key set for that mode, leaving the other set untouched.
    ''' For example, with OptUseCadNorm checked, OptTypeCadNorm is written as CadNorm and
    ''' AliasNameTpe_Eu/Eti_Eu/Cot_Eu take the list text, while the LayerName and LayerColor keys
    ''' keep their earlier values. CsCadNorm is never written here.
    ''' </summary>
    Private Sub SetRegValues()
        Call CsRegistre.SetRegDWORD( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptTypeCadNorm", _
            CInt(IIf(OptUseCadNorm.Checked, _
            TypeCadNorm.CadNorm, TypeCadNorm.CsAtNorm)), _
            False)

        If OptUseCadNorm.Checked Then
            Call CsRegistre.SetRegSZ( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "AliasNameTpe_Eu", _
            LstLayerTpe.Text, _
            False)

            Call CsRegistre.SetRegSZ( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "AliasNameEti_Eu", _
                LstLayerEti.Text, _
                False)

            Call CsRegistre.SetRegSZ( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "AliasNameCot_Eu", _
                LstLayerCot.Text, _
                False)

        Else
            Call CsRegistre.SetRegSZ( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerNameTpe_Eu", _
                LstLayerTpe.Text, _
                False)

            Call CsRegistre.SetRegSZ( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerNameEti_Eu", _
                LstLayerEti.Text, _
                False)

            Call CsRegistre.SetRegSZ( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerNameCot_Eu", _
                LstLayerCot.Text, _
                False)

            Call CsRegistre.SetRegDWORD( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerColorTpe_Eu", _
                m_LayerColorTpe, _
                False)

            Call CsRegistre.SetRegDWORD( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerColorEti_Eu", _
                m_LayerColorEti, _
                False)

            Call CsRegistre.SetRegDWORD( _
                RegRootKey.HKEY_CURRENT_USER, _
                "SSEUPE", _
                "LayerColorCot_Eu", _
                m_LayerColorCot, _
                False)
        End If

        ' The option checkboxes and the group name are saved whatever the mode.
        Call CsRegistre.SetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptLayer", _
            OptLayerEu.Checked, _
            False)

        Call CsRegistre.SetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptLayerEti", _
            OptLayerEtiq.Checked, _
            False)

        Call CsRegistre.SetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptSetColor", _
            OptSetColor.Checked, _
            False)

        Call CsRegistre.SetRegSZ( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "GrpLyIsolName", _
            CbGrpIsol.Text, _
            False)

    End Sub

    Private Sub GetRegValues()

        ' Falls back to CadNorm when the value is missing.
        m_TypeCadNorm = CsRegistre.GetRegDWORD( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptTypeCadNorm", _
            TypeCadNorm.CadNorm, _
            False)

        ' CsCadNorm also checks the box but stays in m_TypeCadNorm until a selection or toggle
        ' changes it. Any other value leaves the checkbox as the designer set it.
        Select Case m_TypeCadNorm
            Case TypeCadNorm.CsAtNorm
                OptUseCadNorm.Checked = False
            Case TypeCadNorm.CadNorm
                OptUseCadNorm.Checked = True
            Case TypeCadNorm.CsCadNorm
                OptUseCadNorm.Checked = True
        End Select

        ' Names, aliases and colours are not read from the registry in this method. They are
        ' copied from a CsAcCadNormEu built for PrfType.Eu, and the local is dropped once they are
        ' copied.
        Dim m_CadNorme As CsAcCadNormEu
        m_CadNorme = New CsAcCadNormEu(PrfType.Eu)

        m_LayerNameTpe = m_CadNorme.LayerNameTpe
        m_LayerNameEti = m_CadNorme.LayerNameEti
        m_LayerNameCot = m_CadNorme.LayerNameCot

        m_AliasNameTpe = m_CadNorme.AliasNameTpe
        m_AliasNameEti = m_CadNorme.AliasNameEti
        m_AliasNameCot = m_CadNorme.AliasNameCot

        m_LayerColorTpe = m_CadNorme.LayerColorTpe
        m_LayerColorEti = m_CadNorme.LayerColorEti
        m_LayerColorCot = m_CadNorme.LayerColorCot

        m_CadNorme = Nothing

        ' The three checkboxes default to True and the group name to "PRFEU" when their keys are
        ' absent.
        OptLayerEu.Checked = CsRegistre.GetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptLayer", _
            True)

        OptLayerEtiq.Checked = CsRegistre.GetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptLayerEti", _
            True)

        OptSetColor.Checked = CsRegistre.GetRegBOOL( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "OptSetColor", _
            True)

        CbGrpIsol.Text = CsRegistre.GetRegSZ( _
            RegRootKey.HKEY_CURRENT_USER, _
            "SSEUPE", _
            "GrpLyIsolName", _
            "PRFEU", _
            False)
    End Sub

    ''' <summary>
    ''' Switches the three lists and colour labels between alias mode and free layer-name mode. It
    ''' also sets the list text from the fields that match the mode.
    ''' </summary>
    Private Sub SetValues()
        If OptUseCadNorm.Checked Then
            With GrpLayers
                .Text = "CadNorm"
                .HeaderAppearance.BackColor = Color.FromArgb(0, 192, 0)
                .HeaderAppearance.BackColor2 = Color.FromArgb(128, 255, 128)
                .HeaderAppearance.BackGradientStyle = CType(26, Infragistics.Win.GradientStyle)
            End With

            ' The No cursor only signals that the labels cannot be clicked. GetColor actually
            ' refuses through its m_TypeCadNorm check.
            LblColorTpe.Cursor = Cursors.No
            LblColorEti.Cursor = Cursors.No
            LblColorCot.Cursor = Cursors.No

            ' Restricts the text to the alias items loaded by InitLstAliasCadNorm.
            LstLayerTpe.LimitToList = True
            LstLayerEti.LimitToList = True
            LstLayerCot.LimitToList = True


            LstLayerTpe.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            LstLayerEti.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
            LstLayerCot.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown

            LstLayerTpe.Text = m_AliasNameTpe
            LstLayerEti.Text = m_AliasNameEti
            LstLayerCot.Text = m_AliasNameCot

            ' These colours come from the items built by the last MajCadNormLayers call. A mode
            ' toggle calls SetValues without rebuilding those items.
            LblColorTpe.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemTpe.ColorIndex)
            LblColorEti.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemEti.ColorIndex)
            LblColorCot.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemCot.ColorIndex)

        Else
            With GrpLayers
                .Text = "Calques"
                ' A new Color is Color.Empty, which clears the green header set in CadNorm mode.
                .HeaderAppearance.BackColor = New Color
                .HeaderAppearance.BackColor2 = New Color
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.Default
            End With

            LblColorTpe.Cursor = Cursors.Hand
            LblColorEti.Cursor = Cursors.Hand
            LblColorCot.Cursor = Cursors.Hand

            ' In layer-name mode the user may type a name that is not yet in the drawing.
            ' SetLayers then receives that name when OK or Appliquer is pressed.
            LstLayerTpe.LimitToList = False
            LstLayerEti.LimitToList = False
            LstLayerCot.LimitToList = False

            LstLayerTpe.DropDownStyle = Infragistics.Win.DropDownStyle.Default
            LstLayerEti.DropDownStyle = Infragistics.Win.DropDownStyle.Default
            LstLayerCot.DropDownStyle = Infragistics.Win.DropDownStyle.Default

            LstLayerTpe.Text = m_LayerNameTpe
            LstLayerEti.Text = m_LayerNameEti
            LstLayerCot.Text = m_LayerNameCot

            LblColorTpe.BackColor = CsAcColor.ACIToSysColor(m_LayerColorTpe)
            LblColorEti.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti)
            LblColorCot.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot)
        End If
    End Sub

    ''' <summary>
    ''' The buttons are told apart by control Name.
    ''' </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     BtnOk.Click, BtnAnnuler.Click, BtnAppliquer.Click

        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            ' Annuler does no work in this handler.
            Case "BtnAnnuler"

            Case "BtnOk"

                ' The registry is written before the layers are applied, so the saved settings and
                ' the drawing are updated from the same list text.
                Call SetRegValues()

                ' In CadNorm mode the aliases applied come from the m_AliasName fields kept by
                ' Lst_SelectionChanged. MajStandardLayers(True), by contrast, copies the list text
                ' into the name fields itself.
                If OptUseCadNorm.Checked Then
                    Call MajCadNormLayers(True)
                Else
                    Call MajStandardLayers(True)
                End If

            Case "BtnAppliquer"

                Call SetRegValues()

                If OptUseCadNorm.Checked Then
                    Call MajCadNormLayers(True)
                Else
                    Call MajStandardLayers(True)
                End If

                ' Only Appliquer refreshes the list backgrounds, so newly created layers turn from
                ' grey to white while the form stays open.
                Call ColorLstLayers()
        End Select

    End Sub

    ''' <summary>
    ''' Opens the colour dialog for the clicked label and, when a colour comes back, stores it in
    ''' the matching colour field and repaints the label.
    ''' </summary>
    Private Sub GetColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LblColorTpe.Click, LblColorEti.Click, LblColorCot.Click

        Dim m_Color As Int16

        ' Colour picking works only when m_TypeCadNorm is CsAtNorm. In CadNorm or CsCadNorm mode
        ' the click does nothing.
        If m_TypeCadNorm <> TypeCadNorm.CsAtNorm Then Exit Sub

        Dim mylabel As System.Windows.Forms.Label = DirectCast(sender, System.Windows.Forms.Label)

        Select Case mylabel.Name
            Case "LblColorTpe"
                m_Color = GetDlgColor(m_LayerColorTpe)
            Case "LblColorEti"
                m_Color = GetDlgColor(m_LayerColorEti)
            Case "LblColorCot"
                m_Color = GetDlgColor(m_LayerColorCot)
        End Select

        ' A value of -1 from GetDlgColor means the dialog returned index 0 or failed, so the field
        ' and the label are left unchanged.
        If Not m_Color = -1 Then
            Select Case mylabel.Name
                Case "LblColorTpe"
                    m_LayerColorTpe = m_Color
                    LblColorTpe.BackColor = CsAcColor.ACIToSysColor(m_Color)
                Case "LblColorEti"
                    m_LayerColorEti = m_Color
                    LblColorEti.BackColor = CsAcColor.ACIToSysColor(m_Color)
                Case "LblColorCot"
                    m_LayerColorCot = m_Color
                    LblColorCot.BackColor = CsAcColor.ACIToSysColor(m_Color)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Shows AutoCAD's colour dialog on the ACI tab only, preselected with ACIColor and without
    ''' ByBlock/ByLayer. The ShowDialog result is not checked: the return value is whatever index
    ''' the dialog's Color holds afterwards. For example, starting at 34 and picking 5 returns 5,
    ''' while a final index of 0 returns -1. An exception shows its message and also returns -1.
    ''' </summary>
    Private Function GetDlgColor(ByVal ACIColor As Int16) As Int16

        Dim DlgColor As Autodesk.AutoCAD.Windows.ColorDialog = New Autodesk.AutoCAD.Windows.ColorDialog
        GetDlgColor = -1

        Try
            With DlgColor
                .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, ACIColor)
                .IncludeByBlockByLayer = False
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .ShowDialog()

                If Not .Color.ColorIndex = 0 Then
                    GetDlgColor = .Color.ColorIndex
                Else
                    GetDlgColor = -1
                End If
            End With

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Creates the shared isolation form lazily. The Closed handler clears the reference, so the
    ''' next click builds a new instance.
    ''' </summary>
    Private Sub BtnLyIsolDlg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLyIsolDlg.Click

        If ObjAwLayerIsol Is Nothing Then
            ObjAwLayerIsol = New CFLayerIsol
            AddHandler ObjAwLayerIsol.Closed, AddressOf CFLayerIsol_Closed
        End If

        Dim DialogRslt As DialogResult

        Try
            With ObjAwLayerIsol
                .FormShowMode = frmShowMode.frmModal

                ' The isolation form receives its data sources from ObjAcDatasServer and the
                ' current layer list from CsLayers.LstLayers(False, False) before it is shown.
                .DataType = ObjAcDatasServer.DataType
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjAcDatasServer.Connection
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile

                .LayerColl = CsLayers.LstLayers(False, False)
                .DialogOnly = False

                ' Shown through AutoCAD's modal dialog host, and execution waits here until the
                ' form closes.
                Call Autodesk.AutoCAD.ApplicationServices.Application. _
                     ShowModalDialog(ObjAwLayerIsol)

                DialogRslt = .DialogResult

                ' Only OK copies the chosen group into CbGrpIsol. None and Cancel keep the current
                ' text.
                Select Case DialogRslt
                    Case DialogResult.OK
                        CbGrpIsol.Text = .GroupeSelected
                    Case DialogResult.None
                    Case DialogResult.Cancel
                End Select
            End With

        Catch ex As System.Exception
            MessageBox.Show("Erreur Gestion des isolations de Calques !." & _
                    vbCrLf & ex.Message, "Gestion des isolations de Calques", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CFLayerIsol_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjAwLayerIsol = Nothing
    End Sub

    ''' <summary>
    ''' Fills each list with the drawing's layer names, each with its colour bitmap. Items(I)
    ''' matches the item just added because the list is cleared first. Exceptions are swallowed, so
    ''' a failure can leave a list partly filled.
    ''' </summary>
    Private Sub InitLstLayers()

        Try
            If Not m_DwgLayerColl Is Nothing AndAlso m_DwgLayerColl.Count > 0 Then

                Dim ItemLayer As LayerItem

                With LstLayerTpe
                    .Items.Clear()

                    Dim I As Integer
                    For I = 0 To m_DwgLayerColl.Count - 1
                        ItemLayer = m_DwgLayerColl.Item(I)
                        .Items.Add(ItemLayer.LayerName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next I
                    ' The text is set after filling, so the saved name shows even if it is not one
                    ' of the items.
                    .Text = m_LayerNameTpe
                End With

                With LstLayerEti
                    .Items.Clear()

                    Dim I As Integer
                    For I = 0 To m_DwgLayerColl.Count - 1
                        ItemLayer = m_DwgLayerColl.Item(I)
                        .Items.Add(ItemLayer.LayerName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next I
                    .Text = m_LayerNameEti
                End With

                With LstLayerCot
                    .Items.Clear()

                    Dim I As Integer
                    For I = 0 To m_DwgLayerColl.Count - 1
                        ItemLayer = m_DwgLayerColl.Item(I)
                        .Items.Add(ItemLayer.LayerName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next I
                    .Text = m_LayerNameCot
                End With
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the three layers from the current names and colours, always on "Continuous" and
    ''' thawed, on and unlocked. The drawing is changed only when MajLayers is True, with the
    ''' names first taken from the list text.
    ''' </summary>
    Private Sub MajStandardLayers(ByVal MajLayers As Boolean)
        If MajLayers Then
            m_LayerNameTpe = LstLayerTpe.Text
            m_LayerNameEti = LstLayerEti.Text
            m_LayerNameCot = LstLayerCot.Text
        End If
        ' Clearing first keeps the collection at exactly three items, however often this runs.
        m_StandardColl.Clear()

        Dim ItemLayer As LayerItem

        ItemLayer = New LayerItem
        With ItemLayer
            .LayerName = m_LayerNameTpe
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorTpe
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.Add(ItemLayer)

        ItemLayer = New LayerItem
        With ItemLayer
            .LayerName = m_LayerNameEti
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorEti
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.Add(ItemLayer)

        ItemLayer = New LayerItem
        With ItemLayer
            .LayerName = m_LayerNameCot
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorCot
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.Add(ItemLayer)

        If m_StandardColl.Count > 0 Then
            If MajLayers Then
                ' OptSetColor is passed on to SetLayers along with the collection.
                Call CsLayers.SetLayers(m_StandardColl, OptSetColor.Checked)
            End If
        End If

    End Sub

    ''' <summary>
    ''' White when a layer with the list's text (in alias mode, the layer of the alias) exists in the
    ''' drawing, light grey (224,224,224) when it does not.
    ''' </summary>
    Private Sub ColorLstLayers()

        If CsLayers.ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemTpe.LayerName, LstLayerTpe.Text)) Then
            LstLayerTpe.Appearance.BackColor = Color.White
        Else
            LstLayerTpe.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If

        If CsLayers.ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemEti.LayerName, LstLayerEti.Text)) Then
            LstLayerEti.Appearance.BackColor = Color.White
        Else
            LstLayerEti.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If

        If CsLayers.ExistLayer(If(OptUseCadNorm.Checked, m_CadNormItemCot.LayerName, LstLayerCot.Text)) Then
            LstLayerCot.Appearance.BackColor = Color.White
        Else
            LstLayerCot.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If

    End Sub

    ''' <summary>
    ''' Same filling as InitLstLayers, but with alias names from CsAcCadNormes. The alias collection
    ''' is fetched before the Try, so an exception from that call reaches the caller.
    ''' </summary>
    Private Sub InitLstAliasCadNorm()

        Dim I As Integer
        Dim ItemLayer As LayerItem
        Dim m_LayerColl As LayerColl = CsAcCadNormes.GetAliasLayerColl(String.Empty)

        Try
            If Not m_LayerColl Is Nothing AndAlso m_LayerColl.Count > 0 Then

                With LstLayerTpe
                    .Items.Clear()

                    For I = 0 To m_LayerColl.Count - 1
                        ItemLayer = m_LayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next
                    .Text = m_AliasNameTpe
                End With

                With LstLayerEti
                    .Items.Clear()

                    For I = 0 To m_LayerColl.Count - 1
                        ItemLayer = m_LayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next I
                    .Text = m_AliasNameEti
                End With

                With LstLayerCot
                    .Items.Clear()

                    For I = 0 To m_LayerColl.Count - 1
                        ItemLayer = m_LayerColl.Item(I)
                        .Items.Add(ItemLayer.AliasName)
                        .Items(I).Appearance.Image = ItemLayer.ColorBitmap()
                    Next I
                    .Text = m_AliasNameCot
                End With
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one alias item per role with GetAliasLayer from the alias name, the layer name and
    ''' the colour, always as CadNorm. These items feed the m_CadNormItem fields read by SetValues
    ''' and ColorLstLayers. The drawing changes only when MajLayers is True.
    ''' </summary>
    Private Sub MajCadNormLayers(ByVal MajLayers As Boolean)
        m_CadNormLayerColl.Clear()

        m_CadNormItemTpe = CsAcCadNormes.GetAliasLayer( _
                            m_AliasNameTpe, _
                            m_LayerNameTpe, _
                            m_LayerColorTpe, _
                            TypeCadNorm.CadNorm, False)
        m_CadNormLayerColl.Add(m_CadNormItemTpe)

        m_CadNormItemEti = CsAcCadNormes.GetAliasLayer( _
                            m_AliasNameEti, _
                            m_LayerNameEti, _
                            m_LayerColorEti, _
                            TypeCadNorm.CadNorm, False)
        m_CadNormLayerColl.Add(m_CadNormItemEti)

        m_CadNormItemCot = CsAcCadNormes.GetAliasLayer( _
                            m_AliasNameCot, _
                            m_LayerNameCot, _
                            m_LayerColorCot, _
                            TypeCadNorm.CadNorm, _
                            False)
        m_CadNormLayerColl.Add(m_CadNormItemCot)

        If m_CadNormLayerColl.Count > 0 Then
            If MajLayers Then
                Call CsLayers.SetLayers(m_CadNormLayerColl, OptSetColor.Checked)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ignored until the Shown handler has finished. After that it sets the mode, refills the lists
    ''' and reapplies the look, without touching the registry or the drawing.
    ''' </summary>
    Private Sub OptUseCadNorm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptUseCadNorm.CheckedChanged
        If FormLoaded Then
            If OptUseCadNorm.Checked Then
                m_TypeCadNorm = TypeCadNorm.CadNorm
            Else
                m_TypeCadNorm = TypeCadNorm.CsAtNorm
            End If
            If m_TypeCadNorm = TypeCadNorm.CadNorm Then
                Call InitLstAliasCadNorm()
            Else
                Call InitLstLayers()
            End If
            Call SetValues()
        End If
    End Sub

    ''' <summary>
    ''' Stores the new text in the alias field or the layer-name field, depending on the current
    ''' mode, for the list that raised the event. It also realigns m_TypeCadNorm, which changes a
    ''' CsCadNorm value read at load to CadNorm.
    ''' </summary>
    Private Sub Lst_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles LstLayerCot.SelectionChanged, LstLayerEti.SelectionChanged, LstLayerTpe.SelectionChanged

        Dim Mylist As Infragistics.Win.UltraWinEditors.UltraComboEditor = _
            DirectCast(sender, Infragistics.Win.UltraWinEditors.UltraComboEditor)

        If OptUseCadNorm.Checked Then
            m_TypeCadNorm = TypeCadNorm.CadNorm
            Select Case Mylist.Name
                Case "LstLayerTpe"
                    m_AliasNameTpe = Mylist.Text
                Case "LstLayerEti"
                    m_AliasNameEti = Mylist.Text
                Case "LstLayerCot"
                    m_AliasNameCot = Mylist.Text
            End Select
        Else
            m_TypeCadNorm = TypeCadNorm.CsAtNorm
            Select Case Mylist.Name
                Case "LstLayerTpe"
                    m_LayerNameTpe = Mylist.Text
                Case "LstLayerEti"
                    m_LayerNameEti = Mylist.Text
                Case "LstLayerCot"
                    m_LayerNameCot = Mylist.Text
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Binds the isolation group names to CbGrpIsol as a DataTable.
    ''' </summary>
    Private Sub SetLstGroupe()
        Dim LstGrp As DataTable = CsAcLayerIsol.GetTblGroupesName()
        CbGrpIsol.DataSource = LstGrp
    End Sub

#End Region

#End Region

    
End Class
