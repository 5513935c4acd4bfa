' Edits the three layer settings used for EP objects (Tpe, Eti and Cot) plus an isolation group
' name and three option checkboxes. The layers are set either as CadNorm aliases or as plain layer
' names with ACI colors. Form_Shown reads the saved mode and defaults, fills the three combos for
' that mode, resolves the alias layers and styles the form through SetValues. The name, alias and
' color fields are the shared state: the selection handler and color labels write them, and the Ok
' and Apply buttons save them to the registry and push the three layers to the drawing with
' SetLayers. Option Compare Text makes every string comparison here case-insensitive, including
' the Select Case on control names.
Option Compare Text
#Region "Imports directives"
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.Windows
Imports MelviBex.CsAcColor
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre
Imports SSAcShared.CsLayers
Imports RenteNor.CFLayerIsol
Imports SSAcTools.CsAcLayerIsol
Imports SSAcTools.CsAcCadNormes
#End Region
Public Class CFOptEpPe

#Region "Variables Privées"
    ''' <summary>
    ''' Set True only as the last step of a successful Form_Shown. It stops
    ''' OptUseCadNorm_CheckedChanged from reloading lists while GetRegValues is still setting the
    ''' checkbox. After an init exception it stays False and toggling the mode does nothing.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Source of the layer-name lists in standard mode. A caller must assign it through
    ''' DwgLayerColl before the form is shown; when it is Nothing or empty, InitLstLayers leaves the
    ''' combos untouched.
    ''' </summary>
    Private m_DwgLayerColl As New MelviBex.LayerColl
    ''' <summary>
    ''' Rebuilt by MajStandardLayers with one item per setting, in the order Tpe, Eti, Cot.
    ''' </summary>
    Private m_StandardColl As New MelviBex.LayerColl
    Private m_LayerNameTpe As String
    Private m_LayerNameEti As String
    Private m_LayerNameCot As String
    ''' <summary>
    ''' ACI color indexes for standard mode. These initial values are replaced in GetRegValues and
    ''' afterwards change only through the color dialog in GetColor.
    ''' </summary>
    Private m_LayerColorTpe As Short = 34
    Private m_LayerColorEti As Short = 7
    Private m_LayerColorCot As Short = 1
    Private m_LayerItemTpe As MelviBex.LayerItem
    Private m_LayerItemEti As MelviBex.LayerItem
    Private m_LayerItemCot As MelviBex.LayerItem
    ''' <summary>
    ''' Rebuilt by MajCadNormLayers from the three resolved alias layers, in the order Tpe, Eti,
    ''' Cot.
    ''' </summary>
    Private m_CadNormLayerColl As New MelviBex.LayerColl
    Private m_AliasNameTpe As String
    Private m_AliasNameEti As String
    Private m_AliasNameCot As String
    ''' <summary>
    ''' Filled only by MajCadNormLayers. SetValues in alias mode and ColorLstLayers with the
    ''' checkbox ticked dereference these, so MajCadNormLayers must have run before either one.
    ''' </summary>
    Private m_CadNormItemTpe As MelviBex.LayerItem
    Private m_CadNormItemEti As MelviBex.LayerItem
    Private m_CadNormItemCot As MelviBex.LayerItem
    Private m_AppPath As String
    Private m_BiblioPath As String
    Private m_DefPathSymbole As String
    ''' <summary>
    ''' The current mode. GetRegValues reads it from the registry; the checkbox handler and
    ''' Lst_SelectionChanged set it from OptUseCadNorm. SetValues branches on CadNormAlias, and
    ''' GetColor opens the dialog only for CadNormStandard.
    ''' </summary>
    Private m_TypeCadNorm As MelviBex.TypeCadNorm
#End Region
#Region "Accesseurs"

    ''' <summary>
    ''' Must be set before the form is shown, because Form_Shown and the mode toggle read it through
    ''' InitLstLayers.
    ''' </summary>
    Public Property DwgLayerColl() As MelviBex.LayerColl
        Get
            Return m_DwgLayerColl
        End Get
        Set(ByVal Value As MelviBex.LayerColl)
            m_DwgLayerColl = Value
        End Set
    End Property
    Public Property StandardLayerColl() As MelviBex.LayerColl
        Get
            Return m_StandardColl
        End Get
        Set(ByVal Value As MelviBex.LayerColl)
            m_StandardColl = Value
        End Set
    End Property
    Public Property CadNormLayerColl() As MelviBex.LayerColl
        Get
            Return m_CadNormLayerColl
        End Get
        Set(ByVal Value As MelviBex.LayerColl)
            m_CadNormLayerColl = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the raw combo text. In alias mode this is the alias name, not the layer it resolves
    ''' to; the same holds for LayerEti and LayerCot.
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
    ''' Reports the stored standard-mode color even in alias mode; it is never taken from the
    ''' resolved CadNorm item.
    ''' </summary>
    Public ReadOnly Property ColorTpe() As Short
        Get
            Return m_LayerColorTpe
        End Get
    End Property
    Public ReadOnly Property ColorEti() As Short
        Get
            Return m_LayerColorEti
        End Get
    End Property
    Public ReadOnly Property ColorCot() As Short
        Get
            Return m_LayerColorCot
        End Get
    End Property
    Public ReadOnly Property IsolGroupeName() As String
        Get
            Return CbGrpIsol.Text
        End Get
    End Property
#End Region
#Region "Form Handles"

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Order matters here. GetRegValues must set the checkbox and fields before the lists are
    ''' filled. Both collections are built with False, so nothing is written to the drawing.
    ''' MajCadNormLayers must come before SetValues and ColorLstLayers, which read the resolved
    ''' items. The groups and buttons are enabled only after every step succeeds.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Pumps pending window messages so the form can paint before the initialization work
            ' starts.
            System.Windows.Forms.Application.DoEvents()

            m_AppPath = GetAppPath()
            m_BiblioPath = GetBiblioPath()
            GetRegValues()
            If OptUseCadNorm.Checked Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If

            ' Both modes are prepared whatever the checkbox says, so the resolved alias items
            ' exist even when the form opens in standard mode.
            MajCadNormLayers(False)
            MajStandardLayers(False)
            SetLstGroupe()
            ColorLstLayers()
            SetValues()
            GrpLayers.Enabled = True
            GrpLayerIsol.Enabled = True
            BtnOk.Enabled = True
            BtnAppliquer.Enabled = True
            FormLoaded = True
        Catch ex As Exception
            MessageBox.Show("Une erreur c'est produite lors de l'initialisation des Options EP !." & vbCrLf & ex.Message, "Initialise les options EP", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The stored names and aliases are kept across toggles, so switching back restores the
    ''' previous choices for that mode. In alias mode, SetValues shows colors from the alias items
    ''' resolved at the last MajCadNormLayers call.
    ''' </summary>
    Private Sub OptUseCadNorm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptUseCadNorm.CheckedChanged
        If FormLoaded Then
            If OptUseCadNorm.Checked Then
                m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormAlias
            Else
                m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormStandard
            End If

            If m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormAlias Then
                InitLstAliasCadNorm()
            Else
                InitLstLayers()
            End If
            SetValues()
        End If
    End Sub

#End Region

#Region "Ini /GetValues/SetValues"
    ''' <summary>
    ''' Writes under HKEY_CURRENT_USER key SSEPPE. Only the keys of the active mode are written:
    ''' alias mode saves the three alias names, standard mode saves the layer names and colors. The
    ''' other mode's values stay as they were.
    ''' </summary>
    Private Sub SetRegValues()
        ' IIf returns an Object, so the chosen enum value reaches SetRegDWORD boxed.
        SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptTypeCadNorm", IIf(OptUseCadNorm.Checked = True, MelviBex.TypeCadNorm.CadNormAlias, MelviBex.TypeCadNorm.CadNormStandard), False)
        If OptUseCadNorm.Checked Then
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "AliasNameTpe_Ep", LstLayerTpe.Text, False)
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "AliasNameEti_Ep", LstLayerEti.Text, False)
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "AliasNameCot_Ep", LstLayerCot.Text, False)
        Else
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerNameTpe_Ep", LstLayerTpe.Text, False)
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerNameEti_Ep", LstLayerEti.Text, False)
            SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerNameCot_Ep", LstLayerCot.Text, False)
            SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerColorTpe_Ep", CInt(m_LayerColorTpe), False)
            SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerColorEti_Ep", CInt(m_LayerColorEti), False)
            SetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "LayerColorCot_Ep", CInt(m_LayerColorCot), False)
        End If

        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptLayer", OptLayerEu.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptLayerEti", OptLayerEtiq.Checked, False)
        SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptSetColor", OptSetColor.Checked, False)
        SetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "GrpLyIsolName", CbGrpIsol.Text, False)
    End Sub
    ''' <summary>
    ''' If the registry value is missing, the mode defaults to CadNormAlias. Both CadNormAlias and
    ''' CadNormNone tick OptUseCadNorm. Any other stored value leaves the checkbox as it was.
    ''' </summary>
    Private Sub GetRegValues()

        m_TypeCadNorm = GetRegDWORD(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptTypeCadNorm", MelviBex.TypeCadNorm.CadNormAlias, False)
        Select Case m_TypeCadNorm
            Case MelviBex.TypeCadNorm.CadNormStandard
                OptUseCadNorm.Checked = False
            Case MelviBex.TypeCadNorm.CadNormAlias
                OptUseCadNorm.Checked = True
            Case MelviBex.TypeCadNorm.CadNormNone
                OptUseCadNorm.Checked = True
        End Select

        ' The layer names, aliases and colors come from a CsAcCadNormEu object built for
        ' PrfType.EP, not from registry reads in this method.
        Dim TmpObj As New GarriVia.CsAcCadNormEu(GarriVia.PrfType.EP)
        m_LayerNameTpe = TmpObj.LayerNameTpe
        m_LayerNameEti = TmpObj.LayerNameEti
        m_LayerNameCot = TmpObj.LayerNameCot
        m_AliasNameTpe = TmpObj.AliasNameTpe
        m_AliasNameEti = TmpObj.AliasNameEti
        m_AliasNameCot = TmpObj.AliasNameCot
        m_LayerColorTpe = TmpObj.LayerColorTpe
        m_LayerColorEti = TmpObj.LayerColorEti
        m_LayerColorCot = TmpObj.LayerColorCot
        TmpObj = Nothing

        ' All three option checkboxes default to ticked, and the group name defaults to PRFEP,
        ' when their values are absent.
        OptLayerEu.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptLayer", True)
        OptLayerEtiq.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptLayerEti", True)
        OptSetColor.Checked = GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "OptSetColor", True)
        CbGrpIsol.Text = GetRegSZ(MelviBex.RegRootKey.HKEY_CURRENT_USER, "SSEPPE", "GrpLyIsolName", "PRFEP", False)

    End Sub
    ''' <summary>
    ''' Restyles the layer group for the current mode and loads the matching names and colors into
    ''' the combos and color labels.
    ''' </summary>
    Private Sub SetValues()

        If m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormAlias Then
            With GrpLayers
                .Text = "CadNorm"
                .HeaderAppearance.BackColor = System.Drawing.Color.FromArgb(0, 192, 0)
                .HeaderAppearance.BackColor2 = System.Drawing.Color.FromArgb(128, 255, 128)
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.VertBumpy

                ' Alias mode allows only listed aliases and shows a No cursor on the color labels,
                ' since the colors come from the resolved CadNorm items.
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
                ' ColorIndex is converted to Integer for ACIToSysColor. A Nothing item from
                ' MajCadNormLayers would throw here and be caught by the caller.
                LblColorTpe.BackColor = ACIToSysColor(CInt(m_CadNormItemTpe.ColorIndex))
                LblColorEti.BackColor = ACIToSysColor(CInt(m_CadNormItemEti.ColorIndex))
                LblColorCot.BackColor = ACIToSysColor(CInt(m_CadNormItemCot.ColorIndex))
            End With
        Else
            With GrpLayers
                .Text = "Calques"
                ' Assigning Nothing clears the green header styling that alias mode applied.
                .HeaderAppearance.BackColor = Nothing
                .HeaderAppearance.BackColor2 = Nothing
                .HeaderAppearance.BackGradientStyle = Nothing

                LblColorTpe.Cursor = Cursors.Hand
                LblColorEti.Cursor = Cursors.Hand
                LblColorCot.Cursor = Cursors.Hand
                ' Standard mode accepts free text, so a layer name not yet in the drawing can be
                ' typed in; the Hand cursor marks the color labels as clickable.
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
            End With
        End If
    End Sub
#End Region
#Region "Buttons Handles"
    ''' <summary>
    ''' Dispatches on the button Name; Annuler does nothing in this handler. Ok and Apply both save
    ''' and push the layers, but only Apply refreshes the existence colors. In standard mode
    ''' MajStandardLayers(True) rereads the combo text. In alias mode MajCadNormLayers uses the
    ''' aliases stored by Lst_SelectionChanged.
    ''' </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        'traite les buttons
        Dim TmpBtn As Infragistics.Win.Misc.UltraButton = sender
        Select Case TmpBtn.Name
            Case "BtnAnnuler"
            Case "BtnOk"
                SetRegValues()
                If OptUseCadNorm.Checked Then
                    MajCadNormLayers(True)
                Else
                    MajStandardLayers(True)
                End If
            Case "BtnAppliquer"
                SetRegValues()
                If OptUseCadNorm.Checked Then
                    MajCadNormLayers(True)
                Else
                    MajStandardLayers(True)
                End If
                ColorLstLayers()
        End Select
    End Sub
#End Region
#Region "Ctrls Handles"

    ''' <summary>
    ''' Active only in CadNormStandard mode. The first Select seeds the dialog with the label's
    ''' current color; the second stores the result. A return of -1 leaves both the field and the
    ''' label unchanged.
    ''' </summary>
    Private Sub GetColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblColorCot.Click, LblColorEti.Click, LblColorTpe.Click
        If m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormStandard Then
            Dim iColor As Short
            Dim TmpLbl As Label = CType(sender, Label)
            Select Case TmpLbl.Name
                Case "LblColorTpe"
                    iColor = GetDlgColor(m_LayerColorTpe)
                Case "LblColorEti"
                    iColor = GetDlgColor(m_LayerColorEti)
                Case "LblColorCot"
                    iColor = GetDlgColor(m_LayerColorCot)
            End Select
            If iColor <> -1 Then
                Select Case TmpLbl.Name
                    Case "LblColorTpe"
                        m_LayerColorTpe = iColor
                        LblColorTpe.BackColor = ACIToSysColor(iColor)
                    Case "LblColorEti"
                        m_LayerColorEti = iColor
                        LblColorEti.BackColor = ACIToSysColor(iColor)
                    Case "LblColorCot"
                        m_LayerColorCot = iColor
                        LblColorCot.BackColor = ACIToSysColor(iColor)
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the AutoCAD color dialog limited to the ACI tab, without ByBlock or ByLayer. The
    ''' ShowDialog result is not checked, so the index is read from .Color whatever button closed
    ''' the dialog. An index of 0, or any exception, returns -1.
    ''' </summary>
    Private Function GetDlgColor(ByVal ACIColor As Short) As Short
        Dim Tmpcolordlg As New Autodesk.AutoCAD.Windows.ColorDialog
        Dim iColor As Short = -1
        Try
            With Tmpcolordlg
                .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(ColorMethod.ByAci, ACIColor)
                .IncludeByBlockByLayer = False
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .ShowDialog()
                ' IIf evaluates both branches and returns an Object, which is converted back to
                ' Short on assignment.
                iColor = IIf(.Color.ColorIndex <> 0, .Color.ColorIndex, -1)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return iColor
    End Function
    ''' <summary>
    ''' ObjAwLayerIsol is created only when it is Nothing, so the Closed handler is attached once
    ''' per instance. Because the handler clears the field, the next click builds a fresh dialog.
    ''' The data sources come from ObjAcDatasServer, and the current drawing layers come from
    ''' LstLayers.
    ''' </summary>
    Private Sub BtnLyIsolDlg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLyIsolDlg.Click
        If ObjAwLayerIsol Is Nothing Then
            ObjAwLayerIsol = New RenteNor.CFLayerIsol
            AddHandler CType(ObjAwLayerIsol, Form).Closed, AddressOf CFLayerIsol_Closed
        End If
        Try
            With ObjAwLayerIsol
                .FormShowMode = MelviBex.frmShowMode.Modal
                .DataType = ObjAcDatasServer.DataType
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjAcDatasServer.Connection
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
                .LayerColl = LorbeNia.CsLayers.LstLayers(False, False)
                .DialogOnly = False
                ' AutoCAD's Application.ShowModalDialog shows the form. Only OK copies the chosen
                ' group into CbGrpIsol; None and Cancel leave it unchanged.
                Select Case Application.ShowModalDialog(ObjAwLayerIsol)
                    Case System.Windows.Forms.DialogResult.OK
                        CbGrpIsol.Text = .GroupeSelected
                    Case System.Windows.Forms.DialogResult.None
                    Case System.Windows.Forms.DialogResult.Cancel
                End Select
            End With
        Catch ex As Exception
            MessageBox.Show("Erreur Gestion des isolations de Calques !." & vbCrLf & ex.Message, "Gestion des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Releases the shared instance so the next BtnLyIsolDlg click creates a new dialog.
    ''' </summary>
    Private Sub CFLayerIsol_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ObjAwLayerIsol = Nothing
    End Sub
    '##########################################Layers CalqueS##############################################################
    Private Sub InitLstLayers()
        ' Fills all three combos with the same drawing layer names and their color bitmaps, then
        ' restores each stored name. Any exception is swallowed, which can leave a combo partly
        ' filled.
        Try
            If Not m_DwgLayerColl Is Nothing Then
                If m_DwgLayerColl.Count > 0 Then
                    With LstLayerTpe
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To m_DwgLayerColl.Count - 1
                            TmpItem = m_DwgLayerColl.Item(ii)
                            .Items.Add(TmpItem.LayerName)
                            ' Indexing by ii is valid only because Items was cleared first, so the
                            ' item just added sits at position ii.
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        .Text = m_LayerNameTpe
                    End With
                    With LstLayerEti
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To m_DwgLayerColl.Count - 1
                            TmpItem = m_DwgLayerColl.Item(ii)
                            .Items.Add(TmpItem.LayerName)
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        .Text = m_LayerNameEti
                    End With
                    With LstLayerCot
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To m_DwgLayerColl.Count - 1
                            TmpItem = m_DwgLayerColl.Item(ii)
                            .Items.Add(TmpItem.LayerName)
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        .Text = m_LayerNameCot
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' With MajLayers False the method only rebuilds the three-item collection. With True it first
    ''' copies the combo text into the name fields, then applies the collection to the drawing. Each
    ''' item is thawed, on, unlocked, Continuous and carries the stored ACI color.
    ''' </summary>
    Private Sub MajStandardLayers(ByVal MajLayers As Boolean)
        If MajLayers Then
            ' The combo text is read directly, so a typed name is used even if no selection event
            ' stored it.
            m_LayerNameTpe = LstLayerTpe.Text
            m_LayerNameEti = LstLayerEti.Text
            m_LayerNameCot = LstLayerCot.Text
        End If
        m_StandardColl.Clear()
        Dim TmpItem As New MelviBex.LayerItem
        With TmpItem
            .LayerName = m_LayerNameTpe
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorTpe
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(TmpItem)
        TmpItem = New MelviBex.LayerItem
        With TmpItem
            .LayerName = m_LayerNameEti
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorEti
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(TmpItem)
        TmpItem = New MelviBex.LayerItem
        With TmpItem
            .LayerName = m_LayerNameCot
            .Freeze = False
            .LayerOn = True
            .Lock = False
            .ColorIndex = m_LayerColorCot
            .LineType = "Continuous"
            .ColorBitmap = Nothing
        End With
        m_StandardColl.add(TmpItem)

        If m_StandardColl.Count > 0 Then
            If MajLayers Then
                ' The second argument passes the OptSetColor checkbox through to SetLayers.
                SetLayers(m_StandardColl, OptSetColor.Checked)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A white background means the layer already exists in the drawing. Grey (224,224,224) means
    ''' it does not yet. In alias mode the check uses the layer name resolved for each alias.
    ''' </summary>
    Private Sub ColorLstLayers()
        Dim NameTpe As String = LstLayerTpe.Text
        Dim NameEti As String = LstLayerEti.Text
        Dim NameCot As String = LstLayerCot.Text
        ' In alias mode the combos hold alias names, so the layer names resolved by
        ' MajCadNormLayers are checked instead.
        If OptUseCadNorm.Checked Then
            NameTpe = m_CadNormItemTpe.LayerName
            NameEti = m_CadNormItemEti.LayerName
            NameCot = m_CadNormItemCot.LayerName
        End If
        If ExistLayer(NameTpe) Then 'Calque existe c'est bon
            CType(LstLayerTpe, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.White
        Else
            CType(LstLayerTpe, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        End If

        If ExistLayer(NameEti) Then 'Calque existe c'est bon
            CType(LstLayerEti, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.White
        Else
            CType(LstLayerEti, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        End If

        If ExistLayer(NameCot) Then 'Calque existe c'est bon
            CType(LstLayerCot, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.White
        Else
            CType(LstLayerCot, Infragistics.Win.UltraWinEditors.TextEditorControlBase).Appearance.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        End If

    End Sub
    '#############################################CadNorm Aliases###########################################################
    Private Sub InitLstAliasCadNorm()
        ' Called outside the Try, so an exception from GetAliasLayerColl reaches the caller.
        ' Form_Shown catches it; the checkbox handler does not.
        Dim CollAliasLayers As MelviBex.LayerColl = CsAcCadNormes.GetAliasLayerColl(String.Empty)
        Try
            If Not CollAliasLayers Is Nothing Then
                If CollAliasLayers.Count > 0 Then
                    With LstLayerTpe
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To CollAliasLayers.Count - 1
                            TmpItem = CollAliasLayers.Item(ii)
                            ' The alias lists show AliasName where the standard lists show
                            ' LayerName; the bitmap still comes from each item.
                            .Items.Add(TmpItem.AliasName)
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        ' Because Form_Shown enables the mode only after this runs, the stored
                        ' alias is restored even if SetValues later switches the combo to
                        ' DropDownList.
                        .Text = m_AliasNameTpe
                    End With
                    With LstLayerEti
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To CollAliasLayers.Count - 1
                            TmpItem = CollAliasLayers.Item(ii)
                            .Items.Add(TmpItem.AliasName)
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        .Text = m_AliasNameEti
                    End With
                    With LstLayerCot
                        .Items.Clear()
                        Dim TmpItem As MelviBex.LayerItem
                        Dim ii As Integer
                        For ii = 0 To CollAliasLayers.Count - 1
                            TmpItem = CollAliasLayers.Item(ii)
                            .Items.Add(TmpItem.AliasName)
                            .Items(ii).Appearance.Image = TmpItem.ColorBitmap
                        Next
                        .Text = m_AliasNameCot
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resolves each alias with GetAliasLayer, passing the stored layer name and color as extra
    ''' arguments, and keeps the results for SetValues and ColorLstLayers. With MajLayers True the
    ''' three resolved layers are pushed to the drawing.
    ''' </summary>
    Private Sub MajCadNormLayers(ByVal MajLayers As Boolean)
        m_CadNormLayerColl.Clear()
        'Tpe
        m_CadNormItemTpe = CsAcCadNormes.GetAliasLayer(m_AliasNameTpe, m_LayerNameTpe, m_LayerColorTpe, MelviBex.TypeCadNorm.CadNormAlias, False)
        m_CadNormLayerColl.add(m_CadNormItemTpe)
        'Eti
        m_CadNormItemEti = CsAcCadNormes.GetAliasLayer(m_AliasNameEti, m_LayerNameEti, m_LayerColorEti, MelviBex.TypeCadNorm.CadNormAlias, False)
        m_CadNormLayerColl.add(m_CadNormItemEti)
        'Cot
        m_CadNormItemCot = CsAcCadNormes.GetAliasLayer(m_AliasNameCot, m_LayerNameCot, m_LayerColorCot, MelviBex.TypeCadNorm.CadNormAlias, False)
        m_CadNormLayerColl.add(m_CadNormItemCot)

        If m_CadNormLayerColl.Count > 0 Then
            If MajLayers Then
                SetLayers(m_CadNormLayerColl, OptSetColor.Checked)
            End If
        End If
    End Sub
    Private Sub SetLstGroupe()

        ' Binds the group names from GetTblGroupesName as the combo's list. The isolation dialog
        ' can still set the text afterwards.
        CbGrpIsol.DataSource = CsAcLayerIsol.GetTblGroupesName()
    End Sub
    ''' <summary>
    ''' Keeps the name or alias fields in step with the combo the user changed, and resets
    ''' m_TypeCadNorm from the checkbox. In alias mode, Ok and Apply depend on the aliases stored
    ''' here.
    ''' </summary>
    Private Sub Lst_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstLayerCot.SelectionChanged, LstLayerEti.SelectionChanged, LstLayerTpe.SelectionChanged
        Dim TmpLst As Infragistics.Win.UltraWinEditors.UltraComboEditor = sender
        If OptUseCadNorm.Checked Then
            m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormAlias
            Select Case TmpLst.Name
                Case "LstLayerTpe"
                    m_AliasNameTpe = TmpLst.Text
                Case "LstLayerEti"
                    m_AliasNameEti = TmpLst.Text
                Case "LstLayerCot"
                    m_AliasNameCot = TmpLst.Text
            End Select
        Else
            m_TypeCadNorm = MelviBex.TypeCadNorm.CadNormStandard
            Select Case TmpLst.Name
                Case "LstLayerTpe"
                    m_LayerNameTpe = TmpLst.Text
                Case "LstLayerEti"
                    m_LayerNameEti = TmpLst.Text
                Case "LstLayerCot"
                    m_LayerNameCot = TmpLst.Text
            End Select
        End If
    End Sub
#End Region

End Class
