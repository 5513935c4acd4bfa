' Edit logic for a set of dimensions (height H0, diameters d and d1, an angle, lengths X1 to X3)
' and drawing options. The values live in m_ fields that are shared by the public properties, by
' GetRegValues/SetRegValues (current-user registry) and by SetValues/GetValues (controls). On
' first load the dialog reads the registry, fills the controls, binds data and translates the grid
' filter menus into French. A pick button records which dimension is being picked and its prior
' value, and the Shown handler then keeps the new value or restores the prior one. OK and Apply
' both persist to the registry; only OK also calls UpdateDatas and closes.
Option Compare Text
Option Strict Off
Option Explicit On

Imports MelviBex
Imports MelviBex.CsRegistre
Imports System.Drawing.Drawing2D
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win

Partial Public Class CFDEmbranchement
    Inherits System.Windows.Forms.Form

#Region "decla"
    '-Propriétés ECHG -Début (Données brutes )
    'Principales
    Public Property Hauteur() As Double
        Get
            ' Backed by m_H0, which is saved under "Hauteur" with a default of 225.
            Hauteur = m_H0
        End Get
        Set(ByVal Value As Double)
            m_H0 = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_D; BtnPickD picks this value, and Shown restores it when CtrlArguments rejects
    ''' the pick.
    ''' </summary>
    Public Property Diamètre() As Double
        Get
            Diamètre = m_D
        End Get
        Set(ByVal Value As Double)
            m_D = Value
        End Set
    End Property

    Public Property Diamètre1() As Double
        Get
            Diamètre1 = m_D1
        End Get
        Set(ByVal Value As Double)
            m_D1 = Value
        End Set
    End Property

    Public Property Angle() As Double
        Get
            Angle = m_Angle
        End Get
        Set(ByVal Value As Double)
            m_Angle = Value
        End Set
    End Property

    Public Property X1() As Double
        Get
            X1 = m_X1
        End Get
        Set(ByVal Value As Double)
            m_X1 = Value
        End Set
    End Property

    Public Property X2() As Double
        Get
            X2 = m_X2
        End Get
        Set(ByVal Value As Double)
            m_X2 = Value
        End Set
    End Property

    Public Property X3() As Double
        Get
            X3 = m_X3
        End Get
        Set(ByVal Value As Double)
            m_X3 = Value
        End Set
    End Property

    ''' <summary>
    ''' Read back from ChpScaleAxe in GetValues; its registry default is 0.1.
    ''' </summary>
    Public Property EchTlAxe() As Double
        Get
            EchTlAxe = m_EchTlAxe
        End Get
        Set(ByVal Value As Double)
            m_EchTlAxe = Value
        End Set
    End Property

    Public Property OptCentreExt() As Boolean
        Get
            OptCentreExt = m_OptCentreExt
        End Get
        Set(ByVal Value As Boolean)
            m_OptCentreExt = Value
        End Set
    End Property

    ''' <summary>
    ''' True corresponds to OptSetAspect index 1, and False to index 0.
    ''' </summary>
    Public Property OptFermé() As Boolean
        Get
            OptFermé = m_OptFermé
        End Get
        Set(ByVal Value As Boolean)
            m_OptFermé = Value
        End Set
    End Property

    Public Property OptMarques() As Boolean
        Get
            OptMarques = m_OptMarques
        End Get
        Set(ByVal Value As Boolean)
            m_OptMarques = Value
        End Set
    End Property

    Public Property OptBloc() As Boolean
        Get
            OptBloc = m_OptBloc
        End Get
        Set(ByVal Value As Boolean)
            m_OptBloc = Value
        End Set
    End Property

    Public ReadOnly Property PtContour() As PointF()
        Get
            ' Returns the array reference itself, so a caller that changes its elements changes
            ' the form's data even though there is no setter.
            PtContour = m_PtContour
        End Get
    End Property

    Public ReadOnly Property PtAxe() As PointF()
        Get
            PtAxe = m_PtAxe
        End Get
    End Property

    Public ReadOnly Property PtInsert() As PointF
        Get
            ' PointF is a structure, so callers receive a copy.
            PtInsert = m_PtInsert
        End Get
    End Property

    '#249 - Pickbutton
    Public Property PickButton As PkdButton
        Get
            ' Setting this from outside arms the check in Shown just as BtnPick_Click does, but it
            ' leaves m_PickHoldValue unchanged, so a rejected pick restores whatever value was
            ' held last.
            PickButton = m_PickButton
        End Get
        Set(ByVal Value As PkdButton)
            m_PickButton = Value
        End Set
    End Property

#End Region

    Private Sub CFDEmbranchement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The guard means the registry is read once per form instance, so a repeated Load cannot
        ' overwrite values already edited in memory.
        If (Not m_FormIsLoaded) Then
            ' The registry is read first so that SetValues displays the stored values rather than
            ' field defaults.
            GetRegValues()
            SetValues()
            SetDatas()

            'Localisation
            Dim rscust As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinGrid.Resources.Customizer

            ' Customizer is the static resource customizer of the grid library, so these strings
            ' apply to every UltraGrid in the process and not only to GridCotes.
            rscust.SetCustomizedString("RowFilterDropDownNonBlanksItem", "(NonVide)")
            rscust.SetCustomizedString("RowFilterDropDownCustomItem", "(Personnalisé)")
            rscust.SetCustomizedString("RowFilterDropDownBlanksItem", "(Vide)")
            rscust.SetCustomizedString("RowFilterDropDownAllItem", "(Tous)")

            rscust.SetCustomizedString("RowFilterDropDownEquals", "(Egal)")
            rscust.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            rscust.SetCustomizedString("RowFilterDropDownGreaterThan", "(Plus grand que)")
            rscust.SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", "(Plus grand ou égal à)")
            rscust.SetCustomizedString("RowFilterDropDownLessThan", "(Plus petit que)")
            rscust.SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", "(Plus petit ou égal à)")
            rscust.SetCustomizedString("RowFilterDropDownLike", "(Comme)")
            rscust.SetCustomizedString("RowFilterDropDownMatch", "(Correspond à une expression régulière)")
            rscust.SetCustomizedString("RowFilterDialogBlanksItem", "(Blancs)")

            ' These keys are set a second time, and the last call takes effect, so
            ' "RowFilterDropDownEquals" shows "(Egal à)" rather than "(Egal)".
            rscust.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            rscust.SetCustomizedString("RowFilterDropDownEquals", "(Egal à)")

            rscust.SetCustomizedString("RowFilterDropDown_Operator_Contains", "(Contient)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_DoesNotContain", "(Ne contient pas)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_DoesNotEndWith", "(Ne fini pas avec)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_DoesNotMatch", "(Ne correspond pas)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_DoesNotStartWith", "(Ne commence pas avec)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_StartsWith", "(Commence avec)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_EndsWith", "(Fini avec)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_Like", "(Comme)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_Match", "(Correspond à)")
            rscust.SetCustomizedString("RowFilterDropDown_Operator_NotLike", "(N'est pas comme)")

            rscust.SetCustomizedString("RowFilterLogicalOperator_And", "(Et)")
            rscust.SetCustomizedString("RowFilterLogicalOperator_Or", "(Ou)")

            m_FormIsLoaded = True
        End If
    End Sub

    Private Sub CFDEmbranchement_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Enum compared with zero; when no pick is pending this handler only repaints and resets.
        If (m_FormIsLoaded AndAlso m_PickButton <> 0) Then
            ' When CtrlArguments accepts the values, the controls are refilled from the m_ fields,
            ' which a pick may have changed.
            If (CtrlArguments()) Then
                SetValues()
            Else
                ' Lets pending messages run before the restore and the modal error box.
                System.Windows.Forms.Application.DoEvents()
                Dim msg As String = String.Empty

                ' Only the picked field is restored. For example, with d = 110 before BtnPickD, a
                ' rejected pick puts m_D back to 110 and the message names the diameter.
                Select Case (m_PickButton)
                    Case PkdButton.Diamètre
                        m_D = m_PickHoldValue
                        msg = "Valeur du Diamètre incorrect !."
                    Case PkdButton.Diamètre1
                        m_D1 = m_PickHoldValue
                        msg = "Valeur du Diamètre 1 incorrect !."
                    Case PkdButton.X2
                        m_X2 = m_PickHoldValue
                        msg = "Valeur de X2 incorrect !."
                End Select

                PictureBox.Refresh()
                System.Windows.Forms.Application.DoEvents()
                System.Windows.Forms.MessageBox.Show(msg, "Erreur", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End If
        End If

        ' This runs on every Shown, and the reset to None ensures a later Shown without a new pick
        ' does nothing.
        PictureBox.Refresh()
        System.Windows.Forms.Application.DoEvents()
        m_PickButton = PkdButton.None
    End Sub

    Private Sub BtnPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPickD.Click, BtnPickH.Click, BtnPickd1.Click, BtnPickX3.Click, BtnPickX2.Click, BtnPickX1.Click
        ' CType throws if the sender is not an UltraButton.
        Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' Under Option Compare Text, this Select Case on strings compares case-insensitively.
        Select Case (btn.Name)
            Case "BtnPickD"
                m_PickButton = PkdButton.Diamètre
                ' The value is captured before the pick changes it, so Shown can roll back.
                m_PickHoldValue = m_D
            Case "BtnPickd1"
                m_PickButton = PkdButton.Diamètre1
                m_PickHoldValue = m_D1
            Case "BtnPickX2"
                m_PickButton = PkdButton.X2
                m_PickHoldValue = m_X2
        End Select
    End Sub

    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Dim btn As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)
        Select Case (btn.Name)
            Case "BtnOk"
                ' UpdateDatas runs before the controls are read back and the registry is written.
                UpdateDatas()
                GetValues()

                SetRegValues()
                Me.Close()
            Case "BtnAppliquer"
                ' Apply persists without UpdateDatas and keeps the dialog open.
                GetValues()
                SetRegValues()
            Case "BtnAnnuler"
                ' Cancel writes nothing, so the registry keeps the values from the last OK or
                ' Apply.
                Me.Close()
        End Select
    End Sub

    Private Sub BtnSaveCotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveCotes.Click
        ' Commits any pending edit in the binding source before a new row is added.
        BDsAcDatas.EndEdit()
        GridCotes.DisplayLayout.Bands(0).AddNew()
        ' The second tab is selected after the row is added.
        Tab.Tabs(1).Selected = True

        ' Returns without copying values when no row became active.
        If GridCotes.ActiveRow Is Nothing Then Exit Sub
        Dim tURow As UltraGridRow = GridCotes.ActiveRow
        ' The current dimensions are written only into the add row, never into an existing record.
        If tURow.IsAddRow Then
            tURow.Cells("H0").Value = m_H0
            tURow.Cells("d").Value = m_D
            tURow.Cells("d1").Value = m_D1
            tURow.Cells("Angle").Value = m_Angle
            tURow.Cells("X1").Value = m_X1
            tURow.Cells("X2").Value = m_X2
            tURow.Cells("X3").Value = m_X3
        End If
    End Sub

    Private Sub GetRegValues()
        ' Each key falls back to a default when absent. For example, a fresh user gets H0 = 225, d
        ' = 110, d1 = 56, angle 45, X1 = 135 and X2 = X3 = 90.
        m_H0 = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Hauteur", 225.0, False)
        m_D = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre", 110.0, False)
        m_D1 = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre1", 56.0, False)
        m_Angle = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Angle", 45.0, False)
        m_X1 = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X1", 135.0, False)
        m_X2 = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X2", 90.0, False)
        m_X3 = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X3", 90.0, False)
        m_OptCentreExt = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptCentreExt", True)
        m_OptFermé = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptFermé", True)
        m_OptMarques = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptMarques", False)
        m_OptBloc = GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptBloc", True)
        ' Stored as an integer and used directly as the OptSetX2 index.
        m_OptX2Angle = GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptX2Angle", 0, False)
        m_EchTlAxe = GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "EchTlAxe", 0.1, False)
    End Sub

    Private Sub SetRegValues()
        ' Writes exactly the keys read by GetRegValues, so the next load sees these values.
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Hauteur", m_H0, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre", m_D, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre1", m_D1, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Angle", m_Angle, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X1", m_X1, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X2", m_X2, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "X3", m_X3, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptCentreExt", m_OptCentreExt, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptFermé", m_OptFermé, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptMarques", m_OptMarques, False)
        SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptBloc", m_OptBloc, False)
        SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptX2Angle", m_OptX2Angle, False)
        SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "EchTlAxe", m_EchTlAxe, False)
    End Sub

    Private Sub SetValues()
        ' The flag stays True for the whole refill, including the repaint, and is cleared only at
        ' the end.
        m_ChpValidatedEvent = True
        ChpAngle.Text = m_Angle.ToString()
        ' The trackbar works in tenths of a degree: 45 gives 450, and 12.34 rounds through CInt to
        ' 123.
        TrackBar.Value = CInt(m_Angle * 10)
        ChpHauteur.Text = m_H0.ToString()
        ChpDiamètre.Text = m_D.ToString()
        ChpDiamètre1.Text = m_D1.ToString()
        ChpX1.Text = m_X1.ToString()
        ChpX2.Text = m_X2.ToString()
        ChpX3.Text = m_X3.ToString()
        ChpScaleAxe.Text = m_EchTlAxe.ToString()

        ChkBlock.Checked = m_OptBloc
        ChkMarques.Checked = m_OptMarques

        If (m_OptFermé) Then
            ' Closed aspect maps to index 1; GetValues applies the inverse mapping.
            OptSetAspect.CheckedIndex = 1
        Else
            OptSetAspect.CheckedIndex = 0
        End If

        OptSetX2.CheckedIndex = m_OptX2Angle

        PictureBox.Refresh()
        m_ChpValidatedEvent = False
    End Sub

    Private Sub GetValues()
        ' CDbl throws InvalidCastException on non-numeric text, which stops OK or Apply before
        ' SetRegValues runs. The dimension fields are not read here; they are written to the
        ' registry from their m_ fields as they stand.
        m_EchTlAxe = CDbl(ChpScaleAxe.Text)
        m_OptBloc = ChkBlock.Checked
        m_OptMarques = ChkMarques.Checked
        m_OptX2Angle = OptSetX2.CheckedIndex

        ' Index 0 means open; any other index is treated as closed.
        If (OptSetAspect.CheckedIndex = 0) Then
            m_OptFermé = False
        Else
            m_OptFermé = True
        End If
    End Sub

    Private Sub ChpDiamètre_KeyDown(sender As Object, e As KeyEventArgs) Handles ChpDiamètre.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                ' SelectNextControl gives focus to the control after ChpAngle in tab order
                ' (forward, tab stops only, wrapping), not to ChpAngle itself.
                Me.SelectNextControl(ChpAngle, True, True, False, True)
        End Select
    End Sub

End Class
