' Backs the dialog that edits a set of dimensions (height, two diameters, angle, X1 to X3) and
' four display options, all kept in private fields that the public properties expose. On Load the
' fields are read from the current-user registry, the controls and data are filled once, and the
' grid's filter texts are replaced with French ones. A pick button records which dimension is
' being picked and its old value; the next Shown event calls CtrlArguments and either refreshes
' the controls or restores the old value and shows an error. OK and Apply read the controls back
' and write everything to the registry, and the save button copies the current fields into a new
' row of GridCotes.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports MelviBex
Imports MelviBex.CsRegistre

Partial Public Class CFEmbranchement
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------- Propriétés en lecture seule
    Public ReadOnly Property PtContour() As PointF()
        Get
            ' Arrays are reference types, so the field's array itself is returned, not a copy; a
            ' caller that changes its elements changes the form's contour too.
            PtContour = m_PtContour
        End Get
    End Property
    Public ReadOnly Property PtAxe() As PointF()
        Get
            PtAxe = m_PtAxe
        End Get
    End Property
    ''' <summary>
    ''' PointF is a structure, so unlike the two array properties the caller gets its own copy of
    ''' the insertion point.
    ''' </summary>
    Public ReadOnly Property PtInsert() As PointF
        Get
            PtInsert = m_PtInsert
        End Get
    End Property
    '---------------------------------------------------------------------------------- Propriétés

    Public Property Hauteur() As Double
        Get
            ' Hauteur maps to m_H0, the field stored under the registry name "Hauteur" and written
            ' to the grid column "H0".
            Hauteur = m_H0
        End Get
        Set(ByVal vNewValue As Double)
            m_H0 = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Setters here only store the field; nothing in these properties checks the value or redraws
    ''' the picture.
    ''' </summary>
    Public Property Diamètre() As Double
        Get
            Diamètre = m_D
        End Get
        Set(ByVal vNewValue As Double)
            m_D = vNewValue
        End Set
    End Property
    Public Property Diamètre1() As Double
        Get
            Diamètre1 = m_D1
        End Get
        Set(ByVal vNewValue As Double)
            m_D1 = vNewValue
        End Set
    End Property
    Public Property Angle() As Double
        Get
            Angle = m_Angle
        End Get
        Set(ByVal vNewValue As Double)
            m_Angle = vNewValue
        End Set
    End Property
    Public Property X1() As Double
        Get
            X1 = m_X1
        End Get
        Set(ByVal vNewValue As Double)
            m_X1 = vNewValue
        End Set
    End Property
    Public Property X2() As Double
        Get
            X2 = m_X2
        End Get
        Set(ByVal vNewValue As Double)
            m_X2 = vNewValue
        End Set
    End Property
    Public Property X3() As Double
        Get
            X3 = m_X3
        End Get
        Set(ByVal vNewValue As Double)
            m_X3 = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' EchTlAxe is saved and reloaded with the other values, defaulting to 0.1, but no pick button
    ''' targets it.
    ''' </summary>
    Public Property EchTlAxe() As Double
        Get
            EchTlAxe = m_EchTlAxe
        End Get
        Set(ByVal vNewValue As Double)
            m_EchTlAxe = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' The four options are read from the registry with the defaults True, True, False and True, in
    ''' the order CentreExt, Fermé, Marques, Bloc.
    ''' </summary>
    Public Property OptCentreExt() As Boolean
        Get
            OptCentreExt = m_OptCentreExt
        End Get
        Set(ByVal vNewValue As Boolean)
            m_OptCentreExt = vNewValue
        End Set
    End Property
    Public Property OptFermé() As Boolean
        Get
            OptFermé = m_OptFermé
        End Get
        Set(ByVal vNewValue As Boolean)
            m_OptFermé = vNewValue
        End Set
    End Property
    Public Property OptMarques() As Boolean
        Get
            OptMarques = m_OptMarques
        End Get
        Set(ByVal vNewValue As Boolean)
            m_OptMarques = vNewValue
        End Set
    End Property
    Public Property OptBloc() As Boolean
        Get
            OptBloc = m_OptBloc
        End Get
        Set(ByVal vNewValue As Boolean)
            m_OptBloc = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' m_PickButton tells which dimension a pick was started for; None means no pick is pending,
    ''' and Shown puts it back to None every time it runs.
    ''' </summary>
    Public Property PickButton() As PkeButton
        Get
            PickButton = m_PickButton
        End Get
        Set(ByVal vNewValue As PkeButton)
            m_PickButton = vNewValue
        End Set
    End Property
    '------------------------------------------------------------------------------ Déclaration des variables
    '                                                --- Déclaration des variables locales aux procédures
    '

#Region " Evènements "

    '------------------------------------------------------------------------------ Initialisation de la fiche
    Private Sub CFEmbranchement_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The flag makes this block run once per form instance, so a second Load does not read the
        ' registry again over edited values or repeat the string set-up.
        If Not m_FormIsLoaded Then
            ' Lecture des options d'enregistrement
            GetRegValues()
            ' Initialisation des contrôles
            SetValues()
            '
            SetDatas()
            '
            With Infragistics.Win.UltraWinGrid.Resources.Customizer
                ' Customizer is reached through the type, so these texts apply to every UltraGrid
                ' filter drop-down and dialog in the process, not only to GridCotes.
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

                .SetCustomizedString("RowFilterLogicalOperator_And", "(Et)")
                .SetCustomizedString("RowFilterLogicalOperator_Or", "(Ou)")
            End With

            ' Set only after every call above has run; if one of them throws, the flag stays False
            ' and Shown skips all pick handling.
            m_FormIsLoaded = True
        End If
    End Sub
    '
    Private Sub CFEmbranchement_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown finishes a pick started by BtnPick_Click: when a button is recorded, CtrlArguments
        ' decides whether the current values are accepted.
        If m_FormIsLoaded Then
            If m_PickButton <> PkeButton.None Then
                '
                If CtrlArguments() Then
                    SetValues() ' Actualisation des contrôles
                Else
                    ' Lets pending window messages run before the value is rolled back and the
                    ' modal message box opens.
                    Application.DoEvents()

                    Dim MessageEreur As String = String.Empty

                    ' Each case puts back the value held when the pick button was clicked, so a
                    ' rejected pick leaves that dimension unchanged; for example m_D held 110, the
                    ' picked value is refused, and m_D is 110 again.
                    Select Case m_PickButton
                        Case PkeButton.Diamètre
                            m_D = m_PickHoldValue
                            MessageEreur = "Valeur du Diamètre incorrect !."
                        Case PkeButton.Diamètre1
                            m_D1 = m_PickHoldValue
                            MessageEreur = "Valeur du Diamètre 1 incorrect !."
                        Case PkeButton.Angle
                            m_Angle = m_PickHoldValue
                            MessageEreur = "Valeur de l'Angle incorrect !."
                        Case PkeButton.Hauteur
                            m_H0 = m_PickHoldValue
                            MessageEreur = "Valeur de la Hauteur incorrect !."
                        Case PkeButton.X1
                            m_X1 = m_PickHoldValue
                            MessageEreur = "Valeur de X1 incorrect !."
                        Case PkeButton.X2
                            m_X2 = m_PickHoldValue
                            MessageEreur = "Valeur de X2 incorrect !."
                        Case PkeButton.X3
                            m_X3 = m_PickHoldValue
                            MessageEreur = "Valeur de X3 incorrect !."
                    End Select

                    ' Redraws before the message box so the picture already shows the restored
                    ' value while the box is open.
                    PictureBox.Refresh()
                    Application.DoEvents()
                    System.Windows.Forms.MessageBox.Show(MessageEreur, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If

        ' Runs whether or not a pick was pending, so every Shown ends with a fresh drawing.
        PictureBox.Refresh()
        Application.DoEvents()

        ' Clearing the pick here means a later Shown with no new pick click does no checking.
        m_PickButton = PkeButton.None

    End Sub
    '------------------------------------------------------------------------------------------------ Saisie des valeurs
    '
    Private Sub BtnPick_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPickD.Click, BtnPickd1.Click, BtnPickH.Click, BtnPickX1.Click, BtnPickX2.Click, BtnPickX3.Click
        ' Option Compare Text makes these name comparisons case-insensitive; each of the six
        ' handled buttons has a distinct name, so one branch matches.
        Dim strName As String = CType(sender, Infragistics.Win.Misc.UltraButton).Name
        If strName = "BtnPickD" Then
            m_PickButton = PkeButton.Diamètre
            ' m_PickHoldValue keeps the value from before the pick so Shown can restore it if
            ' CtrlArguments refuses the new one.
            m_PickHoldValue = m_D
        ElseIf strName = "BtnPickd1" Then
            m_PickButton = PkeButton.Diamètre1
            m_PickHoldValue = m_D1
        ElseIf strName = "BtnPickH" Then
            m_PickButton = PkeButton.Hauteur
            m_PickHoldValue = m_H0
        ElseIf strName = "BtnPickX1" Then
            m_PickButton = PkeButton.X1
            m_PickHoldValue = m_X1
        ElseIf strName = "BtnPickX2" Then
            m_PickButton = PkeButton.X2
            m_PickHoldValue = m_X2
        ElseIf strName = "BtnPickX3" Then
            m_PickButton = PkeButton.X3
            m_PickHoldValue = m_X3
        End If
    End Sub
    '---------------------------------------------------------------------------------------------------- Validation
    '
    Private Sub Btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        ' Dispatches on the button name, like BtnPick_Click, for the three validation buttons.
        Dim strName As String = CType(sender, Infragistics.Win.Misc.UltraButton).Name
        ' UpdateDatas runs before GetValues, so what it records comes from the fields as they
        ' stood before the controls are read back.
        If strName = "BtnOk" Then
            ' Enregistrement des valeurs dans le PostIt
            UpdateDatas()
            ' Lecture des valeurs des contrôles
            GetValues()
            ' Enregistrement des options 
            SetRegValues()
            Close()
        ElseIf strName = "BtnAppliquer" Then
            ' Lecture des valeurs des contrôles
            GetValues()
            ' Enregistrement des options 
            SetRegValues()
        ElseIf strName = "BtnAnnuler" Then
            ' Cancel only closes; fields changed by a pick and registry values already written by
            ' Apply are kept.
            Close()
        End If
    End Sub
    ''' <summary>
    ''' EndEdit commits any pending edit in the binding source before the grid adds a row, so that
    ''' edit is not lost when the new row becomes active.
    ''' </summary>
    Private Sub BtnSaveCotes_Click(sender As Object, e As EventArgs) Handles BtnSaveCotes.Click
        '
        BDsAcDatas.EndEdit()
        ' AddNew on band 0 creates the row that the IsAddRow test below expects to find as the
        ' active row.
        GridCotes.DisplayLayout.Bands(0).AddNew()
        '
        Tab.Tabs(1).Selected = True
        '
        If GridCotes.ActiveRow IsNot Nothing Then
            Dim Row As UltraGridRow = GridCotes.ActiveRow
            ' Cells are filled only when the active row is still the add row, so an existing row
            ' is never overwritten with the current dimensions.
            If Row.IsAddRow Then
                ' Values come from the fields, not the controls, so a control edit not yet read by
                ' GetValues (Apply or OK) does not appear in the saved row.
                Row.Cells("H0").Value = m_H0
                Row.Cells("d").Value = m_D
                Row.Cells("d1").Value = m_D1
                Row.Cells("Angle").Value = m_Angle
                Row.Cells("X1").Value = m_X1
                Row.Cells("X2").Value = m_X2
                Row.Cells("X3").Value = m_X3
            End If
            '
        End If
    End Sub

#End Region

#Region " Procédures "

    ''' <summary>
    ''' Each dimension is read from the REGNET_SECTION_V_COUDE section of the current-user registry,
    ''' falling back to a default when absent: H0 270, D 110, D1 56, Angle 45, X1 90, X2 180, X3
    ''' 180.
    ''' </summary>
    Private Sub GetRegValues()
        ' Hauteur
        m_H0 = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Hauteur", 270, False)
        ' Diamètre
        m_D = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Diamètre", 110, False)
        ' Diamètre1
        m_D1 = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Diamètre1", 56, False)
        ' Angle
        m_Angle = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Angle", 45, False)
        ' LgBase
        m_X1 = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X1", 90, False)
        ' X2
        m_X2 = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X2", 180, False)
        ' X3
        m_X3 = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X3", 180, False)

        ' CES
        m_OptCentreExt = GetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptCentreExt", True)
        ' Forme
        m_OptFermé = GetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptFermé", True)
        ' Marques
        m_OptMarques = GetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptMarques", False)
        ' Bloc
        m_OptBloc = GetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptBloc", True)
        ' The axis value defaults to 0.1 when the registry holds none.
        m_EchTlAxe = GetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "EchTlAxe", 0.1, False)
    End Sub

    ''' <summary>
    ''' Writes the same keys that GetRegValues reads, one for one; if a key name changes on one side
    ''' only, the saved value is no longer found and the default comes back on the next Load.
    ''' </summary>
    Private Sub SetRegValues()
        ' Hauteur
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Hauteur", m_H0, False)
        ' Diamètre
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Diamètre", m_D, False)
        ' Diamètre1
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Diamètre1", m_D1, False)
        ' Angle
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "Angle", m_Angle, False)
        ' LgBase
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X1", m_X1, False)
        ' X2
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X2", m_X2, False)
        ' X3
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "X3", m_X3, False)

        ' CES
        SetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptCentreExt", m_OptCentreExt, False)
        ' Forme
        SetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptFermé", m_OptFermé, False)
        ' Marques
        SetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptMarques", m_OptMarques, False)
        ' Bloc
        SetRegBOOL(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "OptBloc", m_OptBloc, False)
        ' EchTlAxe is written back unchanged unless a caller set it through its property.
        SetRegDouble(RegRootKey.CurrentUser, REGNET_SECTION_V_COUDE, "EchTlAxe", m_EchTlAxe, False)
    End Sub


#End Region

End Class
