' Drives the percement form: Form_Shown sets up tabs, option groups and lists according to
' m_ShowStatus (edit, creation or options) and the last button result, then draws the preview. The
' button handler only records which pick was requested in m_BtnResult, or stores values to the
' registry and updates layers. Form_Shown reads m_BtnResult to choose between a full
' initialisation and a simple refresh of the fields. Flags such as m_EnabledEvents,
' m_OptGenreEnEvents and m_EnabledTranparencyEvents stop handlers from reacting to changes the
' code makes itself. Option Compare Text makes the Select Case tests on control names, styles and
' type codes case-insensitive.
Option Compare Text

#Region "Imports directives"
Imports System.IO
Imports System.Math

Imports autodesk.AutoCAD.ApplicationServices
Imports autocad = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.ApplicationServices.Application

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win

Imports ZalbeTra
Imports ObnoTia
Imports MelviBex
Imports MelviBex.CsFileFolder
Imports MelviBex.CsRegistre

Imports SSAcShared.CsBlocks
Imports SSAcShared.CsBlocks.CsDims
Imports SSAcShared.CsBlocks.CsDims.CsDimsStyle
Imports SSAcShared.CsBlocks.CsDims.CsCotationPercement
Imports SSAcShared.CsLayers
Imports SSAcShared.CsLayers.CsAcCalque
Imports SSAcShared.CsSpaces
Imports SSAcShared.CsSpaces.CsFilter
Imports SSAcShared.CsAcTools.CsObjectAcDb
Imports Infragistics.Win.UltraWinEditors
Imports SSAcShared.CsBlocks.CsInsertionBloc
Imports SSAcShared.CsBlockTransparence
#End Region

Partial Public Class CFAcPercement
    Inherits Form

#Region "Methodes loadForm"
    ''' <summary>
    ''' Sets the creation title only before the first completed initialisation, because FormLoaded
    ''' is set only at the end of a successful Form_Shown, which then writes its own title for each
    ''' mode.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not (FormLoaded) Then
            Text = " Création de Percements"
        End If
    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Processes pending window messages so the form is painted before the initialisation below
        ' runs.
        System.Windows.Forms.Application.DoEvents()

        Try
            Select Case m_ShowStatus
                Case PshowStatus.Edit
                    ' Edit mode locks the layout: only the first tab is usable, and the combined
                    ' option and both type groups are disabled so the existing percement keeps its
                    ' kind.
                    m_EditMode = True
                    Text = "Edition d'un Percement"
                    Tab.Tabs(0).Enabled = True
                    Tab.Tabs(1).Enabled = False
                    Tab.Tabs(0).Selected = True

                    OptCombiné.Enabled = False
                    GrpOptType_H.Enabled = False
                    GrpOptType_V.Enabled = False

                    ' A percement with TypePer.None is handled like a horizontal one: the
                    ' horizontal type tab is selected and the vertical one is disabled.
                    Select Case InfosItem.TypePer
                        Case TypePer.Vertical
                            TabType.Tabs(1).Selected = True
                            TabType.Tabs(1).Enabled = True
                            TabType.Tabs(0).Enabled = False
                        Case TypePer.Horizontal, TypePer.None
                            TabType.Tabs(0).Selected = True
                            TabType.Tabs(0).Enabled = True
                            TabType.Tabs(1).Enabled = False
                    End Select
                    ' Maps the style code to the SIA and colour flags and their checkboxes; the
                    ' colour option stays enabled only with SIA. For "NO_SIA", m_OptColor is still
                    ' set True while its checkbox is disabled. Any other code leaves the flags
                    ' unchanged.
                    Select Case m_Style
                        Case "SIA_C"
                            m_OptSIA = True
                            m_OptColor = True
                            OptSIA.Checked = True
                            OptColor.Enabled = True
                            OptColor.Checked = True
                        Case "SIA_NC"
                            m_OptSIA = True
                            m_OptColor = False
                            OptSIA.Checked = True
                            OptColor.Enabled = True
                            OptColor.Checked = False
                        Case "NO_SIA"
                            m_OptSIA = False
                            m_OptColor = True
                            OptSIA.Checked = False
                            OptColor.Enabled = False
                    End Select
                    ' PbtnResult.None means a full load from the registry and the edited item. A
                    ' pick result only pushes the current field values into the controls and
                    ' revalidates, so lists and registry values already loaded are kept.
                    Select Case m_BtnResult
                        Case PbtnResult.None
                            'Edit
                            InitPaths()
                            ' While m_EnabledEvents is True, Opt_CheckedChanged ignores changes,
                            ' so setting the SIA and colour checkboxes during loading does not
                            ' redraw or overwrite the flags. It is reset to False once loading
                            ' ends.
                            m_EnabledEvents = True

                            GetRegValues()
                            If OptUseCadNorm.Checked = True Then
                                InitLstAliasCadNorm()
                            Else
                                InitLstLayers()
                            End If
                            ' In edit mode, both layer lists are refreshed without writing
                            ' (False), whichever layer system is selected; creation and options
                            ' refresh only the active one.
                            MajCadNormLayers(False)
                            MajStandardLayers(False)
                            ' The edited item's values are read first, then written to the fields
                            ' and the other controls, so they override the registry defaults
                            ' loaded just above.
                            GetEditValues()
                            SetChpValues()
                            SetValues()
                            m_EnabledEvents = False
                        Case PbtnResult.PickFenêtre, PbtnResult.PickPointBase
                            SetChpValues()
                            ValidateValues()
                        Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
                            SetChpValues()
                            ValidateValues()
                    End Select
                Case PshowStatus.Normal
                    m_EditMode = False
                    Text = "Création d'un Percement"
                    GrpOptType_H.Enabled = True
                    GrpOptType_V.Enabled = True
                    TabType.Tabs(1).Enabled = True
                    TabType.Tabs(0).Enabled = True
                    Tab.Tabs(0).Enabled = True
                    Tab.Tabs(1).Enabled = True
                    Tab.Tabs(0).Selected = True
                    OptCombiné.Enabled = True
                    Select Case m_BtnResult
                        Case PbtnResult.None
                            'New
                            InitPaths()
                            ' Same guard as in edit mode, but label settings are also loaded from
                            ' the registry here, since a new percement has no stored values of its
                            ' own.
                            m_EnabledEvents = True
                            GetRegValues()
                            GetEtiValues()
                            SetEtiValues()

                            If OptUseCadNorm.Checked = True Then
                                InitLstAliasCadNorm()
                                MajCadNormLayers(False)
                            Else
                                InitLstLayers()
                                MajStandardLayers(False)
                            End If
                            m_EnabledEvents = False
                        Case PbtnResult.PickFenêtre, PbtnResult.PickPointBase
                            SetChpValues()
                            ValidateValues()
                        Case PbtnResult.PickLongueur, PbtnResult.PickLargueur, PbtnResult.PickHauteur
                            SetChpValues()
                            ValidateValues()
                    End Select
                    ' Moves the style combo into place and sets CbPbox over ChpHauteur with the
                    ' same width, hidden, so the two can take the same spot on the form.
                    OptCE.TabStop = False
                    CbTMStyle.Top = 28
                    CbTMStyle.Left = 10
                    CbTMStyle.Width = 100

                    CbPbox.Location = ChpHauteur.Location
                    CbPbox.Width = ChpHauteur.Width
                    CbPbox.Visible = False
                Case PshowStatus.Options
                    ' Options mode shows only the second tab and always does a full load, whatever
                    ' m_BtnResult holds.
                    Text = "Options de percements"
                    Tab.Tabs(1).Enabled = True
                    Tab.Tabs(0).Enabled = False
                    Tab.Tabs(1).Selected = True
                    m_EnabledEvents = True
                    InitPaths()
                    GetRegValues()
                    GetEtiValues()
                    SetEtiValues()
                    If OptUseCadNorm.Checked = True Then
                        InitLstAliasCadNorm()
                        MajCadNormLayers(False)
                    Else
                        InitLstLayers()
                        MajStandardLayers(False)
                    End If
                    m_EnabledEvents = False
            End Select
            ' Steps shared by every mode: the HV layer option is set from its stored flag, both
            ' label apply buttons start disabled, then the type-dependent controls and the preview
            ' are refreshed.
            OptHVLayers.Checked = m_OptHVLayers
            BtnAppliquerEti_H.Enabled = False
            BtnAppliquerEti_V.Enabled = False
            SetOptHVLayers()
            SetGenre()
            DrawGraphique()
            m_OpenDwg = False
            ' Until this is True, TrbCurrent_ValueChanged ignores all changes, so the transparency
            ' controls can be filled during initialisation without writing back.
            FormLoaded = True
        Catch ex As Exception
            ' Clears the guard so the option handlers work again after a failed load. FormLoaded
            ' stays False in that case.
            m_EnabledEvents = False
            MessageBox.Show("Une Erreur c'est produite lors de l'initialisation des percements !.", "Initialisation Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Methodes "
    ''' <summary>
    ''' Builds the working folders. The percement folder goes through PathToPrefix and PrefixToPath,
    ''' so a folder under the application path moves under the support path. For example, with an
    ''' application path of C:\App and a support path of D:\Sup, C:\App\Per becomes the prefix
    ''' followed by \Per, and then D:\Sup\Per.
    ''' </summary>
    Private Sub InitPaths()
        m_AppPath = CsFileFolder.GetAppPath()
        m_BiblioPath = CsFileFolder.GetBiblioPath()
        m_SupportPath = CsFileFolder.GetRacineSupportFolderPath()
        m_PercementPath = CsFileFolder.GetPercementPath()

        m_PercementPathShort = PathToPrefix(m_PercementPath)

        m_PercementPath = PrefixToPath(m_PercementPathShort)
    End Sub


    ''' <summary>
    ''' Which root gets replaced depends on m_PercementPath, not on PathName. String.Replace swaps
    ''' every occurrence of that root, and a path that contains neither root comes back unchanged.
    ''' </summary>
    Private Function PathToPrefix(ByVal PathName As String) As String
        Dim Prefixe As String = PathName
        If m_PercementPath.StartsWith(m_AppPath) = True Then
            Prefixe = PathName.Replace(m_AppPath, FD_PREFIXNAME)
        Else
            Prefixe = PathName.Replace(m_SupportPath, FD_PREFIXNAME)
        End If
        Return Prefixe
    End Function

    ''' <summary>
    ''' Expands the prefix only when the path starts with it; every occurrence is then replaced by
    ''' the support path. Other paths are returned unchanged.
    ''' </summary>
    Private Function PrefixToPath(ByVal PathName As String) As String
        Dim Path As String = PathName
        If PathName.StartsWith(FD_PREFIXNAME) = True Then
            Path = PathName.Replace(FD_PREFIXNAME, m_SupportPath)
        End If
        Return Path
    End Function

    ''' <summary>
    ''' Each wheel notch first snaps the stored, unscaled value to a multiple of 10 and then steps
    ''' it by 10, with a floor of 0. Math.Round uses banker's rounding: 37 gives 40 and then 50 on
    ''' an up notch; 25 gives 20; 3 on a down notch gives 0, then -10, then 0. The field shows the
    ''' value times m_ScaleFactor.
    ''' </summary>
    Private Sub ChpHauteur_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ChpHauteur.MouseWheel, ChpLongueur.MouseWheel, ChpLargeur.MouseWheel, ChpRefSolValue.MouseWheel
        Select Case DirectCast(sender, GaldaNex.TextBoxPlus).Name
            Case "ChpHauteur"
                m_Hauteur = Round(m_Hauteur / 10) * 10
                If e.Delta > 0 Then
                    m_Hauteur += 10
                Else
                    m_Hauteur -= 10
                    If m_Hauteur < 0 Then m_Hauteur = 0
                End If
                ChpHauteur.Text = (m_Hauteur * m_ScaleFactor).ToString()
            Case "ChpLongueur"
                m_Longueur = Round(m_Longueur / 10) * 10
                If e.Delta > 0 Then
                    m_Longueur += 10
                Else
                    m_Longueur -= 10
                    If m_Longueur < 0 Then m_Longueur = 0
                End If
                ChpLongueur.Text = (m_Longueur * m_ScaleFactor).ToString()
            Case "ChpLargeur"
                m_Largeur = Round(m_Largeur / 10) * 10
                If e.Delta > 0 Then
                    m_Largeur += 10
                Else
                    m_Largeur -= 10
                    If m_Largeur < 0 Then m_Largeur = 0
                End If
                ChpLargeur.Text = (m_Largeur * m_ScaleFactor).ToString()
            Case "ChpRefSolValue"
                m_RefSolValue = Round(m_RefSolValue / 10) * 10
                If e.Delta > 0 Then
                    m_RefSolValue += 10
                Else
                    m_RefSolValue -= 10
                    If m_RefSolValue < 0 Then m_RefSolValue = 0
                End If
                ChpRefSolValue.Text = (m_RefSolValue * m_ScaleFactor).ToString()
        End Select
        ' Revalidates after every wheel change, whichever field was scrolled.
        ValidateValues()
    End Sub

    ''' <summary>
    ''' Height, length and width are revalidated when they lose focus; the ground reference field is
    ''' checked here only through the wheel handler.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpHauteur.Validated, ChpLongueur.Validated, ChpLargeur.Validated
        ValidateValues()
    End Sub

    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPickLongueur.Click, BtnPickLargeur.Click, BtnPickHauteur.Click, BtnPickPointBase.Click, BtnOk.Click, BtnFenêtre.Click, BtnAppliquer.Click
        Dim Btn As Infragistics.Win.Misc.UltraButton = DirectCast(sender, Infragistics.Win.Misc.UltraButton)
        ' Resetting to None first means OK and Apply leave None, which the next Form_Shown treats
        ' as a full initialisation; the pick buttons overwrite it with their own request.
        m_BtnResult = PbtnResult.None
        Select Case Btn.Name
            Case "BtnAppliquer"
                ' Apply and OK run the same steps: read the controls, store the general and label
                ' settings in the registry, then update the layers of the active system with
                ' writing enabled (True).
                GetValues()
                SetRegValues()
                SetEtiRegValues()
                If OptUseCadNorm.Checked = True Then
                    MajCadNormLayers(True)
                Else
                    MajStandardLayers(True)
                End If

            Case "BtnOk"
                GetValues()
                SetRegValues()
                SetEtiRegValues()
                If OptUseCadNorm.Checked = True Then
                    MajCadNormLayers(True)
                Else
                    MajStandardLayers(True)
                End If

            ' The pick buttons only record the request. Form_Shown later handles the result by
            ' refreshing the fields and validating.
            Case "BtnPickLongueur"
                m_BtnResult = PbtnResult.PickLongueur
            Case "BtnPickLargeur"
                m_BtnResult = PbtnResult.PickLargueur
            Case "BtnPickHauteur"
                m_BtnResult = PbtnResult.PickHauteur
            Case "BtnPickPointBase"
                m_BtnResult = PbtnResult.PickPointBase
            Case "BtnFenêtre"
                m_BtnResult = PbtnResult.PickFenêtre
        End Select
    End Sub


    ''' <summary>
    ''' The X, Y and Z fields are always refreshed from the stored base point. Manual entry and the
    ''' pick button are enabled only while insertion at the base is unchecked.
    ''' </summary>
    Private Sub OptInsBase_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptInsBase.CheckedChanged
        m_OptInsBase = OptInsBase.Checked
        ChpX.Text = m_PtBaseX.ToString()
        ChpY.Text = m_PtBaseY.ToString()
        ChpZ.Text = m_PtBaseZ.ToString()

        ChpX.Enabled = Not (m_OptInsBase)
        ChpY.Enabled = Not (m_OptInsBase)
        ChpZ.Enabled = Not (m_OptInsBase)
        BtnPickPointBase.Enabled = Not (m_OptInsBase)


    End Sub

    ''' <summary>
    ''' Reacts to a type choice in either option set; TabType_SelectedTabChanged also calls it with
    ''' e as Nothing. m_OptGenreEnEvents blocks re-entry while the shared transparency editor is
    ''' loaded with that type's value. Nothing happens when no item is checked (CheckedIndex -1).
    ''' </summary>
    Private Sub OptGenre_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptTypeSIA_H.ValueChanged, OptTypeSIA_V.ValueChanged
        Dim OptGroup As UltraOptionSet = DirectCast(sender, UltraOptionSet)
        Try
            If m_OptGenreEnEvents = False Then
                If OptGroup.CheckedIndex <> -1 Then
                    m_TypeSIA = OptGroup.CheckedItem.DataValue.ToString
                    m_OptGenreEnEvents = True
                    Select Case DirectCast(sender, UltraOptionSet).Name
                        Case "OptTypeSIA_H"
                            ' The option set that raised the event decides the type: the
                            ' horizontal set sets Horizontal and loads m_Transparency_H, the
                            ' vertical set sets Vertical and loads m_Transparency_V.
                            m_TypePer = TypePer.Horizontal
                            ChpTransparencyCurrent.Value = m_Transparency_H
                        Case "OptTypeSIA_V"
                            m_TypePer = TypePer.Vertical
                            ChpTransparencyCurrent.Value = m_Transparency_V
                    End Select
                    m_OptGenreEnEvents = False

                    ' The guard is cleared before the controls and the preview are refreshed, so
                    ' later selections are handled normally.
                    SetGenre()
                    DrawPanel.Refresh()
                    DrawGraphique()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Une Erreur c'est produite !." & vbCrLf & vbCrLf & "Détail : " & ex.Message, "OptGenre_ValueChanged Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptSIA.CheckedChanged, OptColor.CheckedChanged
        ' Acts only outside loading. The colour option is enabled only while SIA is checked, and
        ' both flags are read back from the checkboxes.
        If m_EnabledEvents = False Then
            m_OptSIA = OptSIA.Checked
            m_OptColor = OptColor.Checked
            OptColor.Enabled = m_OptSIA
            DrawPanel.Refresh()
            DrawGraphique()
        End If
    End Sub

    Private Sub CbPbox_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbPbox.ValueChanged
        ' An empty selection is ignored. Otherwise, the selected index picks the diameter, the
        ' preview is redrawn and the dimension-related controls are refreshed.
        If CbPbox.Value Is Nothing Then
        Else
            SetDiamPbox(CbPbox.SelectedIndex)
            DrawPanel.Refresh()
            DrawGraphique()
            SetGenreDim()
        End If
    End Sub


    Private Sub CbTMStyle_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbTMStyle.ValueChanged
        If CbTMStyle.Value Is Nothing Then
        Else
            ' The style code stored here is the same one Form_Shown maps to the SIA and colour
            ' flags in edit mode.
            m_Style = CbTMStyle.Value.ToString()
            DrawPanel.Refresh()
            DrawGraphique()
        End If
    End Sub


    Private Sub OptCombiné_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptCombiné.CheckedChanged
        m_OptCombiné = OptCombiné.Checked
        DrawPanel.Refresh()
        DrawGraphique()
    End Sub

    Private Sub TabType_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles TabType.SelectedTabChanged
        ' Changing the type tab counts as a choice in that tab's option set, so m_TypePer,
        ' m_TypeSIA and the shown transparency follow the visible tab.
        Select Case e.Tab.Index
            Case 0
                OptGenre_ValueChanged(OptTypeSIA_H, Nothing)
            Case 1
                OptGenre_ValueChanged(OptTypeSIA_V, Nothing)
        End Select
    End Sub

    Private Sub OptMH_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptBD.CheckedChanged, OptBG.CheckedChanged, OptHD.CheckedChanged, OptHG.CheckedChanged, OptCE.CheckedChanged, OptMD.CheckedChanged, OptMG.CheckedChanged, OptMB.CheckedChanged, OptMH.CheckedChanged
        ' The stored insertion point is recalculated from the position options only for the listed
        ' type codes; for other codes the position buttons change nothing here.
        Select Case m_TypeSIA
            Case "OD", "OS", "OF", "ED", "ES", "EF", "OP", "EP", "PBOX_H"
                m_HldInsertPoint = GetInsPoint()
        End Select
    End Sub


    Private Sub OptInsEtiquette_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only copies the checkbox state. SetEtiRegValues reads the checkbox itself rather than
        ' this field.
        m_OptInsEtiquette = OptInsEtiquette.Checked
    End Sub

    Private Sub OptHVLayers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptHVLayers.CheckedChanged
        ' The new state is stored before the values of the active layer system (CadNorm or
        ' standard) are refreshed and the dependent controls updated.
        m_OptHVLayers = OptHVLayers.Checked
        If OptUseCadNorm.Checked = True Then
            SetCadNormValues()
        Else
            SetLayersValues()
        End If
        SetOptHVLayers()
    End Sub

    Private Sub Chp_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpEtiScale.OnValidated, ChpEtiBreakSize.OnValidated, ChpEtiDoglegLength.OnValidated, ChpEtiArrowSize.OnValidated
        Dim ChpEti As GaldaNex.TextBoxPlus = DirectCast(sender, GaldaNex.TextBoxPlus)
        Select Case ChpEti.Name
            Case "ChpEtiScale", "ChpEtiArrowSize", "ChpEtiBreakSize", "ChpEtiDoglegLength"
                ' All four label sizes must be strictly positive; setting e.Cancel rejects the
                ' value and keeps the focus in the field.
                If CDbl(ChpEti.Text) <= 0 Then
                    MessageBox.Show("La valeur doît être plus grande que 0 !.", "Valeur incorrect", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If


        End Select
    End Sub

    Private Sub TrbRef_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Keeps the default transparency editor and trackbar in step. m_EnabledTranparencyEvents
        ' stops the update of one control from bouncing back through the other. The other control
        ' is updated only when the value is within its maximum, and Finally clears the flag even
        ' after an error.
        If m_EnabledTranparencyEvents = False Then
            Dim TheControl As System.Windows.Forms.Control = DirectCast(sender, Control)
            Try
                If TypeOf TheControl Is UltraNumericEditor Then
                    m_EnabledTranparencyEvents = True
                    m_TransparencyDefault = CShort(ChpTransparencyDefault.Value)
                    If m_TransparencyDefault <= TrbTransparencyDefault.MaxValue Then
                        TrbTransparencyDefault.Value = CInt(ChpTransparencyDefault.Value)
                    End If

                    m_EnabledTranparencyEvents = False
                Else
                    m_EnabledTranparencyEvents = True
                    m_TransparencyDefault = CShort(TrbTransparencyDefault.Value)
                    If m_TransparencyDefault <= CInt(ChpTransparencyDefault.MaxValue) Then
                        ChpTransparencyDefault.Value = TrbTransparencyDefault.Value
                    End If
                    m_EnabledTranparencyEvents = False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                m_EnabledTranparencyEvents = False
            End Try
        End If


    End Sub
    Private Sub TrbCurrent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ignored until Form_Shown has finished. The editor and trackbar values are written to the
        ' horizontal or vertical transparency according to m_TypePer; with TypePer.None, neither
        ' stored value nor the other control changes.
        If FormLoaded = False Then Exit Sub
        If m_EnabledTranparencyEvents = False Then
            Dim TheControl As System.Windows.Forms.Control = DirectCast(sender, Control)
            Try
                If TypeOf TheControl Is UltraNumericEditor Then
                    m_EnabledTranparencyEvents = True
                    Select Case m_TypePer
                        Case TypePer.Vertical
                            m_Transparency_V = CShort(ChpTransparencyCurrent.Value)
                            TrbTransparencyCurrent.Value = CInt(m_Transparency_V)
                        Case TypePer.Horizontal
                            m_Transparency_H = CShort(ChpTransparencyCurrent.Value)
                            TrbTransparencyCurrent.Value = CInt(m_Transparency_H)
                    End Select
                    m_EnabledTranparencyEvents = False
                Else
                    m_EnabledTranparencyEvents = True
                    Select Case m_TypePer
                        Case TypePer.Vertical
                            m_Transparency_V = CShort(TrbTransparencyCurrent.Value)
                            ChpTransparencyCurrent.Value = m_Transparency_V
                        Case TypePer.Horizontal
                            m_Transparency_H = CShort(TrbTransparencyCurrent.Value)
                            ChpTransparencyCurrent.Value = m_Transparency_H
                    End Select

                    m_EnabledTranparencyEvents = False
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                m_EnabledTranparencyEvents = False
            End Try

        End If
    End Sub

    Private Sub BtnSetTransparency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Applies the same default transparency to both blocks, horizontal and vertical.
        ModTransRefBlock("SSPERDYN_H", CByte(TransparencyDefault))
        ModTransRefBlock("SSPERDYN_V", CByte(TransparencyDefault))
    End Sub
#End Region

#Region "Méthodes Edition Percements ETIQUETTES"

    Private Sub GetEtiValues()
        ' Reads the label file names from the current user's SSPERCEMENT key, with a default for
        ' each type. The block names are the same names without the .dwg extension.
        m_EtiFileName_H = GetRegSZ(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "EtiName_H", "SSPERHETI.dwg", False)
        m_EtiBlockName_H = m_EtiFileName_H.RemoveDwgExtention()
        m_EtiFileName_V = GetRegSZ(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "EtiName_V", "SSPERVETI.dwg", False)
        m_EtiBlockName_V = m_EtiFileName_V.RemoveDwgExtention()
        m_EtiquetteInsert = GetRegBOOL(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "OptInsEtiquette", False)
    End Sub

    Private Sub SetEtiValues()
        OptInsEtiquette.Checked = m_EtiquetteInsert
        ChpEtiquette_Eti_H.Text = m_EtiFileName_H
        ChpEtiquette_Eti_V.Text = m_EtiFileName_V
        ' Each label drawing is looked for in the percement folder first and then in the support
        ' folder, so InitPaths must have run before. The thumbnails are loaded only after the file
        ' names are resolved.
        m_DwgEtiFileName_H = GetDwgFile(m_PercementPath, m_EtiFileName_H)
        m_DwgEtiFileName_V = GetDwgFile(m_PercementPath, m_EtiFileName_V)
        If File.Exists(m_DwgEtiFileName_H) = False Then
            m_DwgEtiFileName_H = GetDwgFile(m_SupportPath, m_EtiFileName_H)
        End If

        GetThumbnailEti_H()
        If File.Exists(m_DwgEtiFileName_V) = False Then
            m_DwgEtiFileName_V = GetDwgFile(m_SupportPath, m_EtiFileName_V)
        End If
        GetThumbnailEti_V()


        SetChpEtiFileName()

    End Sub

    Private Sub SetEtiRegValues()
        ' Stores the label folder, both file names and the insertion option. The option is read
        ' from the checkbox, so it matches the screen even if m_OptInsEtiquette was not updated.
        SetRegSZ(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "EtiquettePath", m_PercementPath, False)
        SetRegSZ(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "EtiName_H", m_EtiFileName_H, False)
        SetRegSZ(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "EtiName_V", m_EtiFileName_V, False)
        SetRegBOOL(RegRootKey.HkeyCurrentUser, "SSPERCEMENT", "OptInsEtiquette", OptInsEtiquette.Checked, False)
    End Sub
#End Region

End Class
