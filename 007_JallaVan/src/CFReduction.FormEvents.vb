' A form for editing a set of dimensions and drawing options, kept per user in the registry. On
' first load it reads the stored values, shows them in the controls and loads its data. It also
' sets the French texts of the grid filter menus, and the m_FormIsLoaded flag keeps all of this to
' a single run. A pick button records which dimension is being picked and keeps that dimension's
' previous value. The next Shown event then either redisplays the values or restores the kept
' value and shows an error, and in both cases it clears the pending pick. OK and Apply read the
' options back from the controls and write every setting to the registry; field editors are
' checked as they are validated.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel

Partial Public Class CFReduction
    Inherits System.Windows.Forms.Form

#Region "Déclaration des variables de sortie"

    ''' <summary>
    ''' Returns the array held in m_PtContour itself, not a copy, so a caller that changes its
    ''' elements changes the form's own points.
    ''' </summary>
    Public ReadOnly Property PtContour() As PointF()
        Get
            Return m_PtContour
        End Get
    End Property

    Public ReadOnly Property PtAxe() As PointF()
        Get
            Return m_PtAxe
        End Get
    End Property

    Public ReadOnly Property PtInsert() As PointF
        Get
            Return m_PtInsert
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The setter only stores the value; the text boxes and picture show it only after SetValues
    ''' runs, as it does on load and after a valid pick.
    ''' </summary>
    Public Property H0() As Double
        Get
            Return m_H0
        End Get
        Set(ByVal value As Double)
            m_H0 = value
        End Set
    End Property

    ''' <summary>
    ''' The diameter also sets the trackbar range in SetValues, from minus D to plus D.
    ''' </summary>
    Public Property Diamètre() As Double
        Get
            Return m_Diamètre
        End Get
        Set(ByVal value As Double)
            m_Diamètre = value
        End Set
    End Property

    Public Property Diamètre1() As Double
        Get
            Return m_Diamètre1
        End Get
        Set(ByVal value As Double)
            m_Diamètre1 = value
        End Set
    End Property

    ''' <summary>
    ''' Together with h1, this value sets the lowest H0 that Chp_OnValidated accepts.
    ''' </summary>
    Public Property h() As Double
        Get
            Return m_h
        End Get
        Set(ByVal value As Double)
            m_h = value
        End Set
    End Property

    Public Property h1() As Double
        Get
            Return m_h1
        End Get
        Set(ByVal value As Double)
            m_h1 = value
        End Set
    End Property

    ''' <summary>
    ''' A is the only dimension its editor allows to be zero or negative, since the trackbar runs
    ''' from minus D to plus D.
    ''' </summary>
    Public Property A() As Double
        Get
            Return m_A
        End Get
        Set(ByVal value As Double)
            m_A = value
        End Set
    End Property

    ''' <summary>
    ''' Stored under the key "EchTlAxe" and edited through ChpScaleAxe; GetValues reads it back from
    ''' that field's text.
    ''' </summary>
    Public Property EchTlAxe() As Double
        Get
            Return m_EchTlAxe
        End Get
        Set(ByVal value As Double)
            m_EchTlAxe = value
        End Set
    End Property

    Public Property OptCentreExt() As Boolean
        Get
            Return m_OptCentreExt
        End Get
        Set(ByVal value As Boolean)
            m_OptCentreExt = value
        End Set
    End Property

    ''' <summary>
    ''' True selects index 1 of OptSetAspect and False selects index 0, both in SetValues and in
    ''' GetValues.
    ''' </summary>
    Public Property OptFermé() As Boolean
        Get
            Return m_OptFermé
        End Get
        Set(ByVal value As Boolean)
            m_OptFermé = value
        End Set
    End Property

    Public Property OptMarques() As Boolean
        Get
            Return m_OptMarques
        End Get
        Set(ByVal value As Boolean)
            m_OptMarques = value
        End Set
    End Property

    Public Property OptBloc() As Boolean
        Get
            Return m_OptBloc
        End Get
        Set(ByVal value As Boolean)
            m_OptBloc = value
        End Set
    End Property

    ''' <summary>
    ''' CFReduction_Shown reads this value and then always resets it to None, so a pick set here is
    ''' handled only by the next Shown event.
    ''' </summary>
    Public Property PickButton() As PkrButton
        Get
            Return m_PickButton
        End Get
        Set(ByVal value As PkrButton)
            m_PickButton = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: registry values must be in the fields before SetValues copies them into
    ''' the controls.
    ''' </summary>
    Private Sub CFReduction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not m_FormIsLoaded Then
            'Récupère les valeurs de registre
            GetRegValues()
            'Initialiser les contrôles graphiques
            SetValues()
            'Récupérer des données
            SetDatas()

            ' Customizer is reached through the type rather than through GridCotes, so these texts
            ' apply to the grid filter user interface as a whole, not to this form's grid alone.
            With Infragistics.Win.UltraWinGrid.Resources.Customizer
                .SetCustomizedString("RowFilterDropDownNonBlanksItem", "(NonVide)")
                .SetCustomizedString("RowFilterDropDownCustomItem", "(Personnalisé)")
                .SetCustomizedString("RowFilterDropDownBlanksItem", "(Vide)")
                .SetCustomizedString("RowFilterDropDownAllItem", "(Tous)")
                .SetCustomizedString("RowFilterDropDownEquals", "(Egal)")
                .SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
                .SetCustomizedString("RowFilterDropDownGreaterThan", "(Plus grand que)")
                .SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", "(Plus grand ou égal à)")
                .SetCustomizedString("RowFilterDropDownLessThan", "(Plus petit que)")
                .SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", "(Plus petit ou égal à)")
                .SetCustomizedString("RowFilterDropDownLike", "(Comme)")
                .SetCustomizedString("RowFilterDropDownMatch", "(Correspond à une expression régulière)")
                .SetCustomizedString("RowFilterDialogBlanksItem", "(Blancs)")

                ' These keys were already set above, and the later call is the one that stays, so
                ' "RowFilterDropDownEquals" ends up as "(Egal à)".
                .SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
                .SetCustomizedString("RowFilterDropDownEquals", "(Egal à)")
                .SetCustomizedString("RowFilterDropDown_Operator_Contains", "(Contient)")
                .SetCustomizedString("RowFilterDropDown_Operator_DoesNotContain", "(Ne contient pas)")
                .SetCustomizedString("RowFilterDropDown_Operator_DoesNotEndWith", "(Ne fini pas avec)")
                .SetCustomizedString("RowFilterDropDown_Operator_DoesNotMatch", "(Ne correspond pas)")
                .SetCustomizedString("RowFilterDropDown_Operator_DoesNotStartWith", "(Ne commence pas avec)")
                .SetCustomizedString("RowFilterDropDown_Operator_StartsWith", "(Commence avec)")
                .SetCustomizedString("RowFilterDropDown_Operator_EndsWith", "(Fini avec)")
                .SetCustomizedString("RowFilterDropDown_Operator_Like", "(Comme)")
                .SetCustomizedString("RowFilterDropDown_Operator_Match", "(Correspond à)")
                .SetCustomizedString("RowFilterDropDown_Operator_NotLike", "(N'est pas comme)")

                ' The And and Or connectors shown in the grid's custom filter dialog.
                .SetCustomizedString("RowFilterLogicalOperator_And", "(Et)")
                .SetCustomizedString("RowFilterLogicalOperator_Or", "(Ou)")
            End With

            'C'est bon le form est initialisé !...
            m_FormIsLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless a pick is pending. CtrlArguments decides whether the values now held are
    ''' acceptable; if not, only the picked dimension is rolled back.
    ''' </summary>
    Private Sub CFReduction_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If m_FormIsLoaded Then
            If m_PickButton <> PkrButton.None Then
                If CtrlArguments() Then
                    SetValues()
                Else
                    ' Lets pending window messages run before the error path repaints and opens a
                    ' modal box.
                    Application.DoEvents()
                    Dim ErrMessage As String = String.Empty
                    ' Restores the value saved by BtnPick_Click. For example, if Diamètre was 110
                    ' before the pick and the result is rejected, m_Diamètre goes back to 110, and
                    ' the message names the diameter.
                    Select Case m_PickButton
                        Case PkrButton.Diamètre
                            m_Diamètre = m_PickHoldValue
                            ErrMessage = "Valeur du Diamètre incorrect !."
                        Case PkrButton.Diamètre1
                            m_Diamètre1 = m_PickHoldValue
                            ErrMessage = "Valeur du Diamètre 1 incorrect !."
                        Case PkrButton.H0
                            m_H0 = m_PickHoldValue
                            ErrMessage = "Valeur de la H0 incorrect !."
                        Case PkrButton.h
                            m_h = m_PickHoldValue
                            ErrMessage = "Valeur de h incorrect !."
                        Case PkrButton.h1
                            m_h1 = m_PickHoldValue
                            ErrMessage = "Valeur de h1 incorrect !."
                        Case PkrButton.A
                            m_A = m_PickHoldValue
                            ErrMessage = "Valeur de A incorrect !."
                    End Select
                    ' Redraws with the restored value before the modal message, so the drawing
                    ' behind the dialog matches the values in effect.
                    PictureBox.Refresh()
                    Application.DoEvents()
                    MessageBox.Show(ErrMessage, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If
            End If
        End If
        ' Runs on every Shown, including the first one, and clears the pick so that a later
        ' showing does not handle it again.
        PictureBox.Refresh()
        Application.DoEvents()
        m_PickButton = PkrButton.None
    End Sub

    ''' <summary>
    ''' Matches on the button's Name string, so renaming a button in the designer silently drops its
    ''' case. The current value is saved in m_PickHoldValue so that Shown can put it back.
    ''' </summary>
    Private Sub BtnPick_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPickD.Click, BtnPickd1.Click, BtnPickH0.Click, BtnPickh.Click, BtnPickh1.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnPickD"
                m_PickButton = PkrButton.Diamètre
                m_PickHoldValue = m_Diamètre
            Case "BtnPickd1"
                m_PickButton = PkrButton.Diamètre1
                m_PickHoldValue = m_Diamètre1
            Case "BtnPickH0"
                m_PickButton = PkrButton.H0
                m_PickHoldValue = m_H0
            Case "BtnPickh"
                m_PickButton = PkrButton.h
                m_PickHoldValue = m_h
            Case "BtnPickh1"
                m_PickButton = PkrButton.h1
                m_PickHoldValue = m_h1
            Case "BtnPickA"
                m_PickButton = PkrButton.A
                m_PickHoldValue = m_A
        End Select
    End Sub

    ''' <summary>
    ''' OK runs UpdateDatas, then GetValues, then SetRegValues, then closes. Apply saves the same
    ''' way but skips UpdateDatas and keeps the form open. Cancel closes without writing to the
    ''' registry.
    ''' </summary>
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnOk"
                UpdateDatas()
                'Récupérer les valeurs
                GetValues()
                'Sauvegarde dans le registre
                SetRegValues()
                Me.Close()
            Case "BtnAppliquer"
                'Récupérer les valeurs
                GetValues()
                'Sauvegarde dans le registre
                SetRegValues()
            Case "BtnAnnuler"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' EndEdit commits pending edits in the binding source before AddNew puts a new row into band
    ''' 0. The second tab is selected so that this row can be seen. The cells are filled only when
    ''' the active row is the add row, and the cell keys must match the grid's column keys.
    ''' </summary>
    Private Sub BtnSaveCotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSaveCotes.Click
        'Enregistre toute modification dans le dataset
        BDsAcDatas.EndEdit()
        'Créer une nouvelle Ligne dans le l'objet Grille
        GridCotes.DisplayLayout.Bands(0).AddNew()
        'Sélection du second onglet
        Tab.Tabs(1).Selected = True
        'Récupèrer la Ligne activé dans l'objet Grille
        If GridCotes.ActiveRow IsNot Nothing Then
            With GridCotes.ActiveRow
                If .IsAddRow Then
                    .Cells("d").Value = m_Diamètre
                    .Cells("d1").Value = m_Diamètre1
                    .Cells("H0").Value = m_H0
                    .Cells("h").Value = m_h
                    .Cells("h1").Value = m_h1
                    .Cells("A").Value = m_A
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each key name here must match the one used in SetRegValues exactly, because the two methods
    ''' are a read and write pair over the same section under HKEY_CURRENT_USER.
    ''' </summary>
    Private Sub GetRegValues()
        'Dimensions
        m_H0 = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "H0", 80, False)
        m_Diamètre = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre", 110, False)
        m_Diamètre1 = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre1", 56, False)
        m_h = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "h", 37, False)
        m_h1 = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "h1", 35, False)
        m_A = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "A", 0, False)

        m_OptCentreExt = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptCentreExt", True)
        m_OptFermé = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptFermé", True)
        m_OptMarques = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptMarques", False)
        m_OptBloc = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptBloc", True)

        m_EchTlAxe = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "EchTlAxe", 0.1, False)
    End Sub

    ''' <summary>
    ''' Writes the stored fields as they are. The six dimensions are not read from their text boxes
    ''' by GetValues, so they are saved with whatever values the fields hold.
    ''' </summary>
    Private Sub SetRegValues()
        'Dimensions
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "H0", m_H0, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre", m_Diamètre, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "Diamètre1", m_Diamètre1, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "h", m_h, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "h1", m_h1, False)
        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "A", m_A, False)

        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptCentreExt", m_OptCentreExt, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptFermé", m_OptFermé, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptMarques", m_OptMarques, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "OptBloc", m_OptBloc, False)

        MelviBex.CsRegistre.SetRegDouble(MelviBex.RegRootKey.HKEY_CURRENT_USER, REGNET_SECTION_V_COUDE, "EchTlAxe", m_EchTlAxe, False)
    End Sub

    ''' <summary>
    ''' m_ChpValidatedEvent is raised for the whole block of programmatic updates and lowered only
    ''' at the end.
    ''' </summary>
    Private Sub SetValues()
        m_ChpValidatedEvent = True
        ' For example, with D = 110 the bar runs from -110 to 110. A = -40 puts the bar at -40,
        ' and A = 130 falls outside the range, so the bar shows 0.
        TrackBar.MaxValue = CInt(m_Diamètre)
        TrackBar.MinValue = CInt(m_Diamètre) * -1
        ' A above D or below -D would fall outside the range, so the bar is set to 0 instead.
        If m_A <= m_Diamètre And m_A >= m_Diamètre * -1 Then
            TrackBar.Value = CInt(m_A)
        Else
            TrackBar.Value = 0
        End If
        ChpH0.Text = m_H0.ToString
        ChpDiamètre.Text = m_Diamètre.ToString
        ChpDiamètre1.Text = m_Diamètre1.ToString
        Chph.Text = m_h.ToString
        Chph1.Text = m_h1.ToString
        ChpA.Text = m_A.ToString
        ChpScaleAxe.Text = m_EchTlAxe.ToString

        ChkBlock.Checked = m_OptBloc
        ChkMarques.Checked = m_OptMarques
        If m_OptFermé Then
            OptSetAspect.CheckedIndex = 1
        Else
            OptSetAspect.CheckedIndex = 0
        End If
        PictureBox.Refresh()
        m_ChpValidatedEvent = False
    End Sub

    ''' <summary>
    ''' Reads back only the scale and the options; the dimension fields are not taken from the text
    ''' boxes here.
    ''' </summary>
    Private Sub GetValues()
        ' Assigning text to a Double depends on Option Strict Off, which converts the text
        ' implicitly.
        m_EchTlAxe = ChpScaleAxe.Text

        m_OptBloc = ChkBlock.Checked
        m_OptMarques = ChkMarques.Checked
        If OptSetAspect.CheckedIndex = 0 Then
            m_OptFermé = False
        Else
            m_OptFermé = True
        End If
    End Sub

    ''' <summary>
    ''' Handles the field editors, which raise this event as they are validated. Setting e.Cancel to
    ''' True refuses the entry.
    ''' </summary>
    Private Sub Chp_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDiamètre1.OnValidated, ChpH0.OnValidated, ChpScaleAxe.OnValidated, ChpA.OnValidated, ChpDiamètre.OnValidated, Chph.OnValidated, Chph1.OnValidated
        Dim tmptb As GaldaNex.TextBoxPlus = CType(sender, GaldaNex.TextBoxPlus)

        Try
            Dim ctlValue As Double = System.Convert.ToDouble(tmptb.Text)
            ' Every field except ChpA must be strictly positive, so zero is refused too.
            If tmptb.Name <> "ChpA" AndAlso ctlValue <= 0 Then
                MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            Else
                'OK
            End If

            ' The cross-field rule runs only after the basic check passes. H0 must be at least h +
            ' h1, using the stored m_h and m_h1 rather than the text in their boxes. With the
            ' defaults 37 and 35, an H0 of 70 is refused and 72 is accepted.
            If Not e.Cancel Then
                Select Case tmptb.Name
                    Case "ChpH0"
                        If ctlValue < m_h + m_h1 Then
                            MessageBox.Show("Cette valeur doit être égal ou supérieur à <h + h1> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    ' For h and h1 there is no cross-field rule, so these cases do nothing.
                    Case "Chph"
                    Case "Chph1"
                End Select
            End If

        Catch ex As Exception
            ' Any conversion or other failure during validation cancels the edit after the message
            ' is shown.
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

#Region "Déclaration, code : Champs liés au données"
#End Region

End Class
