' Edits the default properties of label objects: dropdowns and numeric fields are loaded from a
' per-user registry section and written back to it. The constructor runs InitializeComponent, then
' Init. Init fills the dropdowns first, then reads the stored values into them. OK and Apply both
' save the current selections, while Cancel leaves the registry untouched. The load and save
' methods must use the same section and key names, or saved values would not be found on the next
' load.
Option Compare Text

Imports Infragistics.Win.UltraWinEditors
Imports MelviBex

Namespace SSAcApp
Public Class CFObjEtiquette

    '--------------------------------------------------------------------------------------------------------
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Init()

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Friend WithEvents UltraToolTipManager1 As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    '--------------------------------------------------------------------------------------------------------
    Private Sub InitList()
        ' Items must exist before GetRegValues sets SelectedIndex, so this runs first. NullText is
        ' the caption shown while no item is selected.
        With LstLayer
            .Items.Clear()
            .Items.Add(0, "Courant")
            .Items.Add(1, "de l'Objet")
            .NullText = "Courant"
        End With
        With LstLineType
            .Items.Clear()
            .Items.Add(0, "DuCalque")
            .Items.Add(1, "Continu")
            .Items.Add(2, "de l'Objet")
            .NullText = "DuCalque"
        End With
        With LstTypeLine
            .Items.Clear()
            .Items.Add(0, "Ligne")
            .Items.Add(1, "Spline")
            .NullText = "Ligne"
        End With
        ' For both Oui/Non lists, index 0 (Oui) maps to True and index 1 (Non) maps to False when
        ' saving and loading.
        With LstCache
            .Items.Clear()
            .Items.Add(0, "Oui")
            .Items.Add(1, "Non")
            .NullText = "Oui"
        End With
        With LstFrame
            .Items.Clear()
            .Items.Add(0, "Oui")
            .Items.Add(1, "Non")
            .NullText = "Oui"
        End With
    End Sub

    '--------------------------------------------------------------------------------------------------------
    Public Sub Init()

        ' Reversing these calls would set SelectedIndex on empty lists before any items are added.
        InitList()
        GetRegValues()

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Processes pending window messages so the form finishes drawing once it is shown.
        Application.DoEvents()

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub SetRegValues()

        Try

            ' Writes to the same section that GetRegValues reads, under HKEY_CURRENT_USER.
            Const SECTION = "SSOBJPROPERTIES\ETIQUETTE"

            ' The raw list index is stored, so a later load reselects the same entry as long as
            ' the item order in InitList is unchanged.
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "Layer", LstLayer.SelectedIndex, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "LineType", LstLineType.SelectedIndex, False)
            CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "Color", LstColor.SelectedIndex, False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "LandingGap", ChpLandingGap.Value, False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "ArrowSize", ChpArrowSize.Value, False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "DoglegLength", ChpDoglegLength.Value, False)
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "HauteurTexte", ChpTextHeight.Value, False)
            ' Frame and hidden flags store True for index 0 (Oui). LTypeSpline is the reverse:
            ' index 0 (Ligne) stores False and index 1 (Spline) stores True.
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "TexteEncadré", IIf(LstFrame.SelectedIndex = 0, True, False), False)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "TexteCaché", IIf(LstCache.SelectedIndex = 0, True, False), False)
            CsRegistre.SetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "LTypeSpline", IIf(LstTypeLine.SelectedIndex = 0, False, True), False)

        Catch ex As Exception

            ' The error is shown with the method name as the caption and is not rethrown. Any
            ' writes after the failing one are skipped.
            Dim fctName = "SetRegValues"
            MessageBox.Show("Une erreur c'est produite lors de la sauvegarde des valeurs !." & vbCrLf & ex.Message, fctName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub GetRegValues()

        Try

            Const SECTION = "SSOBJPROPERTIES\ETIQUETTE"

            ' Fallbacks for missing keys: Layer defaults to index 1 (de l'Objet), while LineType
            ' and Color default to index 0.
            LstLayer.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "Layer", 1, False)
            LstLineType.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "LineType", 0, False)
            LstColor.SelectedIndex = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, SECTION, "Color", 0, False)

            ' Fallbacks for missing keys are 10, 50, 100 and 75 for gap, arrow size, dogleg length
            ' and text height.
            ChpLandingGap.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "LandingGap", 10, False)
            ChpArrowSize.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "ArrowSize", 50, False)
            ChpDoglegLength.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "DoglegLength", 100, False)
            ChpTextHeight.Value = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, SECTION, "HauteurTexte", 75, False)

            ' True selects index 0 (Oui). With a default of True, a missing key shows Oui, which
            ' matches the NullText set in InitList.
            LstCache.SelectedIndex = IIf(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "TexteCaché", True), 0, 1)
            LstFrame.SelectedIndex = IIf(CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "TexteEncadré", True), 0, 1)

            ' The flag defaults to False, so a missing key selects index 0 (Ligne).
            Dim LineTypeSpline = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, SECTION, "LTypeSpline", False)

            If LineTypeSpline Then
                LstTypeLine.SelectedIndex = 1
            Else
                LstTypeLine.SelectedIndex = 0
            End If

        Catch ex As Exception

            ' Like the save path, a read failure leaves the controls read so far set and the rest
            ' at their unfilled state.
            Dim fctName = "GetRegValues"
            MessageBox.Show("Une erreur c'est produite lors de la lecture des valeurs !." & vbCrLf & ex.Message, fctName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    '--------------------------------------------------------------------------------------------------------
    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        ' The cast fails for any sender that is not an UltraButton. Only the three buttons listed
        ' above are wired to this handler.
        Dim btnSender As Infragistics.Win.Misc.UltraButton = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' Dispatch uses the control Name string, so renaming a button breaks this match. OK and
        ' Apply both save. This handler does not close the form itself.
        Select Case btnSender.Name
            Case "BtnAnnuler"
                Exit Sub
            Case "BtnOk"
                SetRegValues()
            Case "BtnAppliquer"
                SetRegValues()
        End Select

    End Sub

End Class
End Namespace
