' Lets the user choose the three layers (Tpe, Eti, Cot) that the ventilation tools draw on, either
' as free layer names with picked colours (Standard mode) or as aliases from the CadNorm list
' (CadNorm mode), plus three option flags and an isolation group name. On Shown it reads the saved
' settings, fills the three combos for the current mode, resolves both layer collections without
' touching the drawing, then sets up the controls. The mode checkbox switches the lists, and each
' combo selection is copied into the matching m_ field. Ok and Appliquer write the settings to the
' registry and pass the active collection to CsLayers.SetLayers.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Windows

Imports System.Windows.Forms
Imports System.Drawing

Imports MelviBex
Imports GarriVia
Imports LorbeNia
Imports RenteNor

Imports Infragistics.Win


''' <summary>Classe lié au formulaire : CFOptVePe.
''' <para>Hérite de la classe : System.Windows.Forms.Form</para>
''' </summary>
''' <remarks></remarks>
Public Class CFOptVePe
    Inherits System.Windows.Forms.Form


#Region " Variables membres "
    ''' <summary>
    ''' Stays False until CFOptVePe_Shown has finished. GetRegValues sets OptUseCadNorm.Checked,
    ''' which raises CheckedChanged; the flag stops that handler from rebuilding the lists while the
    ''' form is still loading. If initialisation throws, the flag stays False and later toggles of
    ''' the checkbox are ignored.
    ''' </summary>
    Private FormLoaded As Boolean
    ''' <summary>
    ''' Source of the combo items in Standard mode, given by the caller through DwgLayerColl before
    ''' the form is shown. When it is Nothing or empty, InitLstLayers leaves the combos as they are.
    ''' </summary>
    Private m_DwgLayerColl As LayerColl = New LayerColl

    ''' <summary>
    ''' Rebuilt by each MajStandardLayers call with three items in the order Tpe, Eti, Cot.
    ''' </summary>
    Private m_StandardColl As LayerColl = New LayerColl

    Private m_LayerNameTpe As String
    Private m_LayerNameEti As String
    Private m_LayerNameCot As String
    ''' <summary>
    ''' These starting colours only apply until GetRegValues replaces them with the values from
    ''' CsAcCadNormEu. After that, only GetColor changes them.
    ''' </summary>
    Private m_LayerColorTpe As Short = 160
    Private m_LayerColorEti As Short = 7
    Private m_LayerColorCot As Short = 1
    Private m_LayerItemTpe As LayerItem
    Private m_LayerItemEti As LayerItem
    Private m_LayerItemCot As LayerItem

    ''' <summary>
    ''' Rebuilt by each MajCadNormLayers call from the three aliases, in the order Tpe, Eti, Cot.
    ''' </summary>
    Private m_CadNormLayerColl As LayerColl = New LayerColl

    Private m_AliasNameTpe As String
    Private m_AliasNameEti As String
    Private m_AliasNameCot As String
    ''' <summary>
    ''' Resolved layers for the current aliases. SetValues and ColorLstLayers read their ColorIndex
    ''' and LayerName in CadNorm mode, so MajCadNormLayers must have run before either of them.
    ''' </summary>
    Private m_CadNormItemTpe As LayerItem
    Private m_CadNormItemEti As LayerItem
    Private m_CadNormItemCot As LayerItem

    Private m_AppPath As String
    Private m_BiblioPath As String

    Private m_DefPathSymbole As String

    ''' <summary>
    ''' Current mode. GetRegValues, the checkbox handler and Lst_SelectionChanged write it;
    ''' SetValues and GetColor branch on it.
    ''' </summary>
    Private m_TypeCadNorm As TypeCadNorm
#End Region

#Region " Get / Set"
    ''' <summary>
    ''' Replacing this collection after the form is shown has no visible effect until InitLstLayers
    ''' runs again, which happens when the checkbox is switched back to Standard.
    ''' </summary>
    Public Property DwgLayerColl() As LayerColl
        Get
            Return Me.m_DwgLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            Me.m_DwgLayerColl = Value
        End Set
    End Property

    Public Property StandardLayerColl() As LayerColl
        Get
            Return Me.m_StandardColl
        End Get
        Set(ByVal Value As LayerColl)
            Me.m_StandardColl = Value
        End Set
    End Property

    Public Property CadNormLayerColl() As LayerColl
        Get
            Return Me.m_CadNormLayerColl
        End Get
        Set(ByVal Value As LayerColl)
            Me.m_CadNormLayerColl = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the raw combo text, so in CadNorm mode this is an alias rather than a layer name.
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
    ''' Returns the Standard-mode colour whatever the mode. In CadNorm mode it is the value loaded
    ''' by GetRegValues, not the colour of the resolved alias layer.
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

#Region " Evènements des Contrôles du formulaire "

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub

    ''' <summary>
    ''' Initialisation order matters. The registry values must be loaded before the lists are
    ''' filled, because each list takes its text from the m_ fields. Both collections must be
    ''' resolved before the lists are coloured and the controls are set up.
    ''' </summary>
    Private Sub CFOptVePe_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim msg As String
        Dim Titre As String

        Try
            ' Lets the form paint before the registry and layer work starts.
            System.Windows.Forms.Application.DoEvents()

            m_AppPath = CsFileFolder.GetAppPath
            m_BiblioPath = CsFileFolder.GetBiblioPath

            Call Me.GetRegValues()

            If Me.OptUseCadNorm.Checked Then
                Call Me.InitLstAliasCadNorm()
            Else
                Call Me.InitLstLayers()
            End If

            ' Passing False only builds the collections and does not change the drawing. It is
            ' still needed so that the m_CadNormItem fields exist for ColorLstLayers and
            ' SetValues.
            Call Me.MajCadNormLayers(False)
            Call Me.MajStandardLayers(False)

            Call SetLstGroupe()

            Call Me.ColorLstLayers()
            Call Me.SetValues()

            ' Set only after every step has succeeded, which enables the checkbox handler from now
            ' on.
            Me.FormLoaded = True

        Catch ex As Exception
            ' Any exception from the steps above ends here, so the form stays open with whatever
            ' part of the setup was completed.
            msg = "Une erreur c'est produite lors de l'initialisation des Options VE !."
            Titre = "Initialise les options VE"

            MessageBox.Show(msg & vbCrLf & ex.Message, Titre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the mode from the checkbox, refills the combos with layer names or aliases, then
    ''' reapplies the mode styling. It does not call MajCadNormLayers, so in CadNorm mode the colour
    ''' labels show the items resolved by the last call to it.
    ''' </summary>
    Private Sub OptUseCadNorm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptUseCadNorm.CheckedChanged
        If FormLoaded Then
            If OptUseCadNorm.Checked Then
                m_TypeCadNorm = TypeCadNorm.CadNorm
            Else
                m_TypeCadNorm = TypeCadNorm.Standard
            End If

            If m_TypeCadNorm = TypeCadNorm.CadNorm Then
                Call InitLstAliasCadNorm()
            Else
                Call InitLstLayers()
            End If

            Call Me.SetValues()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three combos and routes by control name; a combo whose name matches
    ''' no case updates nothing. In CadNorm mode the text is stored as an alias, otherwise as a
    ''' layer name, so each mode keeps its own selection.
    ''' </summary>
    Private Sub Lst_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LstLayerTpe.SelectionChanged, LstLayerEti.SelectionChanged, LstLayerCot.SelectionChanged
        Dim LstItem As Infragistics.Win.UltraWinEditors.UltraComboEditor = CType(sender, Infragistics.Win.UltraWinEditors.UltraComboEditor)

        If OptUseCadNorm.Checked Then
            m_TypeCadNorm = TypeCadNorm.CadNorm

            Select Case LstItem.Name
                Case "LstLayerTpe"
                    m_AliasNameTpe = LstItem.Text
                Case "LstLayerEti"
                    m_AliasNameEti = LstItem.Text
                Case "LstLayerCot"
                    m_AliasNameCot = LstItem.Text
            End Select
        Else
            m_TypeCadNorm = TypeCadNorm.Standard

            Select Case LstItem.Name
                Case "LstLayerTpe"
                    m_LayerNameTpe = LstItem.Text
                Case "LstLayerEti"
                    m_LayerNameEti = LstItem.Text
                Case "LstLayerCot"
                    m_LayerNameCot = LstItem.Text
            End Select
        End If

    End Sub

#End Region

#Region " Sub Pricipales du formulaire "

    ''' <summary>
    ''' Saves under HKCU\SSVEPE. Only the names of the active mode are written, so the values saved
    ''' for the other mode stay as they were. Colours are written only in Standard mode.
    ''' </summary>
    Private Sub SetRegValues()

        ' IIf evaluates both branches and returns an Object, which CInt turns into the DWORD. For
        ' example, a checked box stores the value of TypeCadNorm.CadNorm.
        CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSVEPE", "OptTypeCadNorm", CInt(IIf(OptUseCadNorm.Checked, TypeCadNorm.CadNorm, TypeCadNorm.Standard)), False)
        If OptUseCadNorm.Checked Then
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "AliasNameTpe_Eg", LstLayerTpe.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "AliasNameEti_Eg", LstLayerEti.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "AliasNameCot_Eg", LstLayerCot.Text, False)
        Else
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "LayerNameTpe_Eg", LstLayerTpe.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "LayerNameEti_Eg", LstLayerEti.Text, False)
            CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "LayerNameCot_Eg", LstLayerCot.Text, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSVEPE", "LayerColorTpe_Eg", m_LayerColorTpe, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSVEPE", "LayerColorEti_Eg", m_LayerColorEti, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKCU, "SSVEPE", "LayerColorCot_Eg", m_LayerColorCot, False)
        End If

        ' The three option flags and the group name are saved in both modes.
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptLayer", OptLayerEu.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptLayerEti", OptLayerEtiq.Checked, False)
        CsRegistre.SetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptSetColor", OptSetColor.Checked, False)

        CsRegistre.SetRegSZ(RegRootKey.HKCU, "SSVEPE", "GrpLyIsolName", CbGrpIsol.Text, False)

    End Sub

    ''' <summary>
    ''' Restores the mode, the names, aliases and colours, and the option flags. It runs while
    ''' FormLoaded is False, so setting the checkbox here does not trigger a rebuild of the lists.
    ''' </summary>
    Private Sub GetRegValues()
        'OptTypeCadNorm

        m_TypeCadNorm = CsRegistre.GetRegDWORD(RegRootKey.HKCU, "SSVEPE", "OptTypeCadNorm", TypeCadNorm.CadNorm, False)
        ' A missing key defaults to CadNorm. A stored 0 unchecks the box, and CadNorm or 2 checks
        ' it. Any other value leaves the checkbox in its designer state while m_TypeCadNorm keeps
        ' that other value.
        Select Case m_TypeCadNorm
            Case 0
                OptUseCadNorm.Checked = False
            Case TypeCadNorm.CadNorm
                OptUseCadNorm.Checked = True
            Case 2
                OptUseCadNorm.Checked = True
        End Select


        'AliasNameTpe
        'AliasNameEti
        'AliasNameCot
        Dim CadNorm As CsAcCadNormEu = New CsAcCadNormEu(GarriVia.PrfType.VE)

        ' Names, aliases and colours come from CsAcCadNormEu for the ventilation type, which reads
        ' the keys written by SetRegValues.
        m_LayerNameTpe = CadNorm.LayerNameTpe
        m_LayerNameEti = CadNorm.LayerNameEti
        m_LayerNameCot = CadNorm.LayerNameCot
        m_AliasNameTpe = CadNorm.AliasNameTpe
        m_AliasNameEti = CadNorm.AliasNameEti
        m_AliasNameCot = CadNorm.AliasNameCot

        m_LayerColorTpe = CadNorm.LayerColorTpe
        m_LayerColorEti = CadNorm.LayerColorEti
        m_LayerColorCot = CadNorm.LayerColorCot

        CadNorm = Nothing

        ' All three flags default to True when their keys are missing.
        OptLayerEu.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptLayer", True)
        OptLayerEtiq.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptLayerEti", True)
        OptSetColor.Checked = CsRegistre.GetRegBOOL(RegRootKey.HKCU, "SSVEPE", "OptSetColor", True)

        ' The default group name "PRFEG" is used when nothing has been saved.
        CbGrpIsol.Text = CsRegistre.GetRegSZ(RegRootKey.HKCU, "SSVEPE", "GrpLyIsolName", "PRFEG", False)
    End Sub

    ''' <summary>
    ''' Applies the mode to the controls. CadNorm restricts each combo to its list, shows a no-entry
    ''' cursor on the colour labels (GetColor ignores clicks in that mode), and colours the labels
    ''' from the resolved alias layers. Standard allows free text and uses the picked colours.
    ''' </summary>
    Private Sub SetValues()
        If m_TypeCadNorm = TypeCadNorm.CadNorm Then

            With GrpLayers
                .Text = "CadNorm"
                .HeaderAppearance.BackColor = Color.FromArgb(0, 192, 0)
                .HeaderAppearance.BackColor2 = Color.FromArgb(128, 255, 128)
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalBump
            End With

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

            ' This throws if MajCadNormLayers has not set these items yet.
            LblColorTpe.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemTpe.ColorIndex)
            LblColorEti.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemEti.ColorIndex)
            LblColorCot.BackColor = CsAcColor.ACIToSysColor(m_CadNormItemCot.ColorIndex)
        Else

            With GrpLayers
                .Text = "Calques"
                .HeaderAppearance.BackColor = Color.Empty
                .HeaderAppearance.BackColor2 = Color.Empty
                .HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            End With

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

            LblColorTpe.BackColor = CsAcColor.ACIToSysColor(m_LayerColorTpe)
            LblColorEti.BackColor = CsAcColor.ACIToSysColor(m_LayerColorEti)
            LblColorCot.BackColor = CsAcColor.ACIToSysColor(m_LayerColorCot)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons and routes by name. Annuler does nothing here. Ok and
    ''' Appliquer both save and apply the settings, but only Appliquer recolours the lists, since
    ''' the form stays open after it.
    ''' </summary>
    Private Sub BtnClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnAppliquer.Click
        Dim BtnSender As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)

        Select Case BtnSender.Name
            Case "BtnAnnuler"

            Case "BtnOk"
                Call Me.SetRegValues()
                ' MajCadNormLayers works from the m_AliasName fields kept current by
                ' Lst_SelectionChanged. MajStandardLayers copies the list text itself when its
                ' argument is True.
                If OptUseCadNorm.Checked Then
                    Call MajCadNormLayers(True)
                Else
                    Call MajStandardLayers(True)
                End If

            Case "BtnAppliquer"
                Call Me.SetRegValues()

                If OptUseCadNorm.Checked Then
                    Call MajCadNormLayers(True)
                Else
                    Call MajStandardLayers(True)
                End If

                Call Me.ColorLstLayers()
        End Select
    End Sub

    ''' <summary>
    ''' Colour picking only works in Standard mode; clicks are ignored otherwise. The dialog opens
    ''' on the colour currently stored for the clicked label.
    ''' </summary>
    Private Sub GetColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblColorTpe.Click, LblColorEti.Click, LblColorCot.Click
        Dim LblColor As Label
        Dim ColorIndex As Short

        If m_TypeCadNorm = TypeCadNorm.Standard Then
            LblColor = CType(sender, Label)

            Select Case LblColor.Name
                Case "LblColorTpe"
                    ColorIndex = Me.GetDlgColor(m_LayerColorTpe)
                Case "LblColorEti"
                    ColorIndex = Me.GetDlgColor(m_LayerColorEti)
                Case "LblColorCot"
                    ColorIndex = Me.GetDlgColor(m_LayerColorCot)
            End Select

            ' A result of -1 (no usable colour) leaves both the field and the label unchanged.
            If ColorIndex <> -1 Then
                Select Case LblColor.Name
                    Case "LblColorTpe"
                        m_LayerColorTpe = ColorIndex
                        LblColorTpe.BackColor = CsAcColor.ACIToSysColor(ColorIndex)
                    Case "LblColorEti"
                        m_LayerColorEti = ColorIndex
                        LblColorEti.BackColor = CsAcColor.ACIToSysColor(ColorIndex)
                    Case "LblColorCot"
                        m_LayerColorCot = ColorIndex
                        LblColorCot.BackColor = CsAcColor.ACIToSysColor(ColorIndex)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the AutoCAD colour dialog on the ACI tab, without ByBlock/ByLayer, preset to ACIColor.
    ''' It returns the chosen index, or -1 when the index is 0 or an exception was shown. The result
    ''' of ShowDialog is not checked; the Color property is read in every case.
    ''' </summary>
    Private Function GetDlgColor(ByVal ACIColor As Short) As Short
        Dim AcadColorDlg As Autodesk.AutoCAD.Windows.ColorDialog = New Autodesk.AutoCAD.Windows.ColorDialog
        Dim ReturnValue As Short = -1

        Try
            With AcadColorDlg
                .Color = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, ACIColor)
                .IncludeByBlockByLayer = False
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .ShowDialog()

                If .Color.ColorIndex <> 0 Then
                    ReturnValue = .Color.ColorIndex
                Else
                    ReturnValue = -1
                End If
            End With

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Reuses the shared ObjAwLayerIsol if one exists. It loads the form with the data, connection
    ''' and XML file of ObjAcDatasServer and the current drawing layers, shows it modally through
    ''' AutoCAD, and copies the chosen group into CbGrpIsol only on OK.
    ''' </summary>
    Private Sub BtnLyIsolDlg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLyIsolDlg.Click
        'Boite de dialogue Liste et liens des isolations de Calques
        If ObjAwLayerIsol Is Nothing Then
            ObjAwLayerIsol = New CFLayerIsol
            ' The Closed handler is attached only when the form is created, so each instance gets
            ' it once. Clearing the shared reference on close makes the next click build a new
            ' form.
            AddHandler CType(ObjAwLayerIsol, Form).Closed, AddressOf CFLayerIsol_Closed
        End If

        Try
            With ObjAwLayerIsol
                .FormShowMode = frmShowMode.DialogMode
                .DataType = ObjAcDatasServer.DataType
                .DataSetDatas = ObjAcDatasServer.DataSetLyIsol
                .DataSetCadNorm = ObjAcDatasServer.DataSetCadNorm
                .DataConnection = ObjAcDatasServer.Connection
                .DataXmlFile = ObjAcDatasServer.AcLyIsolDataXmlFile
                .LayerColl = CsLayers.LstLayers(False, False)
                .DialogOnly = False

                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjAwLayerIsol)

                Select Case .DialogResult
                    Case DialogResult.OK
                        CbGrpIsol.Text = .GroupeSelected
                    Case DialogResult.None

                    Case DialogResult.Cancel

                End Select
            End With

        Catch ex As Exception
            MessageBox.Show("Erreur Gestion des isolations de Calques !." & System.Environment.NewLine & _
             ex.Message, "Gestion des isolations de Calques", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CFLayerIsol_Closed(ByVal sender As Object, ByVal e As System.EventArgs)

        ObjAwLayerIsol = Nothing
    End Sub

    ''' <summary>
    ''' Fills all three combos with the same drawing layer names, each with its colour bitmap.
    ''' Clearing first keeps Items(I) aligned with the loop index. Errors are swallowed, leaving the
    ''' combos partly filled.
    ''' </summary>
    Private Sub InitLstLayers()
        Dim LayerItem As LayerItem
        Dim I As Integer

        'Liste des calques de prefabrication des Ventilations
        Try

            If Not m_DwgLayerColl Is Nothing AndAlso m_DwgLayerColl.Count > 0 Then

                With LstLayerTpe
                    .Items.Clear()

                    For I = 0 To Me.m_DwgLayerColl.Count - 1
                        LayerItem = Me.m_DwgLayerColl.Item(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    ' In Standard mode the saved name may be a layer that is not in the drawing;
                    ' the DropDown style set by SetValues accepts such text.
                    .Text = Me.m_LayerNameTpe
                End With

                With LstLayerEti
                    .Items.Clear()

                    For I = 0 To Me.m_DwgLayerColl.Count - 1
                        LayerItem = Me.m_DwgLayerColl.Item(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    .Text = Me.m_LayerNameEti
                End With

                With LstLayerCot
                    .Items.Clear()

                    For I = 0 To Me.m_DwgLayerColl.Count - 1
                        LayerItem = Me.m_DwgLayerColl.Item(I)
                        .Items.Add(LayerItem.LayerName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    .Text = Me.m_LayerNameCot
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the three layer definitions (on, thawed, unlocked, Continuous) from the m_ fields.
    ''' With MajLayers False it only prepares the collection; True first takes the names from the
    ''' list text, then passes it to CsLayers.SetLayers together with the OptSetColor choice.
    ''' </summary>
    Private Sub MajStandardLayers(ByVal MajLayers As Boolean)
        Dim LayerItem As LayerItem

        If MajLayers Then
            Me.m_LayerNameTpe = LstLayerTpe.Text
            Me.m_LayerNameEti = LstLayerEti.Text
            Me.m_LayerNameCot = LstLayerCot.Text
        End If

        ' Cleared first so that repeated calls replace the three items instead of adding more.
        Call m_StandardColl.Clear()

        LayerItem = New LayerItem
        LayerItem.LayerName = Me.m_LayerNameTpe
        LayerItem.Freeze = False
        LayerItem.LayerOn = True
        LayerItem.Lock = False
        LayerItem.ColorIndex = m_LayerColorTpe
        LayerItem.LineType = "Continuous"
        LayerItem.ColorBitmap = Nothing
        m_StandardColl.add(LayerItem)

        LayerItem = New LayerItem
        LayerItem.LayerName = Me.m_LayerNameEti
        LayerItem.Freeze = False
        LayerItem.LayerOn = True
        LayerItem.Lock = False
        LayerItem.ColorIndex = m_LayerColorEti
        LayerItem.LineType = "Continuous"
        LayerItem.ColorBitmap = Nothing
        m_StandardColl.add(LayerItem)

        LayerItem = New LayerItem
        LayerItem.LayerName = Me.m_LayerNameCot
        LayerItem.Freeze = False
        LayerItem.LayerOn = True
        LayerItem.Lock = False
        LayerItem.ColorIndex = m_LayerColorCot
        LayerItem.LineType = "Continuous"
        LayerItem.ColorBitmap = Nothing
        m_StandardColl.add(LayerItem)

        If Me.m_StandardColl.Count > 0 Then
            If MajLayers Then
                Call CsLayers.SetLayers(m_StandardColl, OptSetColor.Checked)
            End If
        End If
    End Sub

    ''' <summary>
    ''' White when a layer with the list text (in CadNorm mode, the layer of the alias) exists in the
    ''' drawing, grey (224, 224, 224) otherwise, so missing layers stand out.
    ''' </summary>
    Private Sub ColorLstLayers()
        Dim NameTpe As String = Me.LstLayerTpe.Text
        Dim NameEti As String = Me.LstLayerEti.Text
        Dim NameCot As String = Me.LstLayerCot.Text

        ' In CadNorm mode the combo text is an alias, so the check uses the layer name resolved by
        ' MajCadNormLayers.
        If Me.OptUseCadNorm.Checked Then
            NameTpe = m_CadNormItemTpe.LayerName
            NameEti = m_CadNormItemEti.LayerName
            NameCot = m_CadNormItemCot.LayerName
        End If

        If CsLayers.ExistLayer(NameTpe) Then
            Me.LstLayerTpe.Appearance.BackColor = Color.White
        Else
            Me.LstLayerTpe.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If

        If CsLayers.ExistLayer(NameEti) Then
            Me.LstLayerEti.Appearance.BackColor = Color.White
        Else
            Me.LstLayerEti.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If

        If CsLayers.ExistLayer(NameCot) Then
            Me.LstLayerCot.Appearance.BackColor = Color.White
        Else
            Me.LstLayerCot.Appearance.BackColor = Color.FromArgb(224, 224, 224)
        End If
    End Sub


    ''' <summary>
    ''' Same filling as InitLstLayers, but the items are the AliasName values of the collection from
    ''' CsAcCadNormes.GetAliasLayerColl. That call sits outside the Try, so its exceptions reach the
    ''' caller, while errors during filling are swallowed.
    ''' </summary>
    Private Sub InitLstAliasCadNorm()
        Dim CadNormLayerColl As LayerColl
        Dim LayerItem As LayerItem
        Dim I As Integer

        CadNormLayerColl = CsAcCadNormes.GetAliasLayerColl(String.Empty)

        'Liste des calques de prefabrication des Ventilations
        Try

            If Not CadNormLayerColl Is Nothing AndAlso CadNormLayerColl.Count > 0 Then

                With LstLayerTpe
                    .Items.Clear()

                    For I = 0 To CadNormLayerColl.Count - 1
                        LayerItem = CadNormLayerColl.Item(I)
                        .Items.Add(LayerItem.AliasName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    .Text = Me.m_AliasNameTpe
                End With

                With LstLayerEti
                    .Items.Clear()

                    For I = 0 To CadNormLayerColl.Count - 1
                        LayerItem = CadNormLayerColl.Item(I)
                        .Items.Add(LayerItem.AliasName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    .Text = Me.m_AliasNameEti
                End With

                With LstLayerCot
                    .Items.Clear()

                    For I = 0 To CadNormLayerColl.Count - 1
                        LayerItem = CadNormLayerColl.Item(I)
                        .Items.Add(LayerItem.AliasName)
                        .Items(I).Appearance.Image = LayerItem.ColorBitmap
                    Next

                    .Text = Me.m_AliasNameCot
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resolves each alias through CsAcCadNormes.GetAliasLayer, passing the alias together with the
    ''' Standard name and colour of the same slot, and keeps each result both in its m_CadNormItem
    ''' field and in the collection. True then applies the collection with the OptSetColor choice.
    ''' </summary>
    Private Sub MajCadNormLayers(ByVal MajLayers As Boolean)
        Call m_CadNormLayerColl.Clear()

        m_CadNormItemTpe = CsAcCadNormes.GetAliasLayer(m_AliasNameTpe, m_LayerNameTpe, m_LayerColorTpe, TypeCadNorm.CadNorm, False)
        m_CadNormLayerColl.add(m_CadNormItemTpe)

        m_CadNormItemEti = CsAcCadNormes.GetAliasLayer(m_AliasNameEti, m_LayerNameEti, m_LayerColorEti, TypeCadNorm.CadNorm, False)
        m_CadNormLayerColl.add(m_CadNormItemEti)

        m_CadNormItemCot = CsAcCadNormes.GetAliasLayer(m_AliasNameCot, m_LayerNameCot, m_LayerColorCot, TypeCadNorm.CadNorm, False)
        m_CadNormLayerColl.add(m_CadNormItemCot)

        If Me.m_CadNormLayerColl.Count > 0 Then
            If MajLayers Then
                Call CsLayers.SetLayers(Me.m_CadNormLayerColl, OptSetColor.Checked)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Binds the isolation-group combo to the group name table each time the form is shown.
    ''' </summary>
    Private Sub SetLstGroupe()

        CbGrpIsol.DataSource = CsAcLayerIsol.GetTblGroupesName
    End Sub

#End Region
End Class
