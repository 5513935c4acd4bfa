' A settings form shows five numeric element options from the current user's registry section once
' it is displayed. The user edits them in text fields that are checked when each field is
' validated. OK and Apply both write all five back to the same section and key names, so saved
' values reappear the next time the form opens. Option Compare Text makes the Select Case matches
' on control names below case-insensitive.
Option Compare Text

Imports MelviBex.CsRegistre
Imports Infragistics.Win.Misc


Public Class CFAcOptElements


    ''' <summary>
    ''' GetRegValues and SetRegValues both use this section, so renaming it separates reads from
    ''' previously saved values.
    ''' </summary>
    Private Const REG_SECTION_SSELEMENTS As String = "SSELEMENTS"


    '------------------------------------------------------
    '-- FORM  EVENTS
    '------------------------------------------------------

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Processing pending messages first lets the form paint before the registry reads fill the
        ' fields.
        Application.DoEvents()
        GetRegValues()
    End Sub

    '------------------------------------------------------
    '-- BUTTON  EVENTS
    '------------------------------------------------------

    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        ' The cast relies on only the three UltraButtons listed in Handles being wired to this
        ' handler.
        Dim BtnPressed As UltraButton = sender

        Select Case BtnPressed.Name
            ' Cancel takes no action here, so the stored values stay as they were.
            Case "BtnAnnuler"
            Case "BtnOk"
                SetRegValues()
            ' Apply saves exactly as OK does, and both write all five fields.
            Case "BtnAppliquer"
                SetRegValues()
        End Select


    End Sub

    '------------------------------------------------------
    '-- TEXTBOXPLUS EVENTS
    '------------------------------------------------------

    Private Sub ChpNumeric_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDAxeFactor.OnValidated, ChpDDAxeFactor.OnValidated, ChpDLtScale.OnValidated, ChpDDLtScale.OnValidated, ChpPercentArc.OnValidated

        Dim ChpPressed As GaldaNex.TextBoxPlus = sender

        Select Case ChpPressed.Name
            ' These four fields accept zero and any positive value, and only negatives are
            ' refused.
            Case "ChpDAxeFactor", "ChpDDAxeFactor", "ChpDLtScale", "ChpDDLtScale"
                ' Setting e.Cancel keeps the rejected value from passing validation.
                If Convert.ToDouble(ChpPressed.Text) < 0 Then MessageBox.Show("Valeur négative !.", "Format Error", MessageBoxButtons.OK) : e.Cancel = True
            Case "ChpPercentArc"
                ' CInt rounds before the check, so "0.4" becomes 0 and is refused, while "0.6"
                ' becomes 1 and passes.
                If CInt(ChpPressed.Text) <= 0 Then MessageBox.Show("La valeur doît être supérieur à 0 !.", "Format Error", MessageBoxButtons.OK) : e.Cancel = True
                ' Together with the check above, the accepted range is 1 to 100, so 100 passes and
                ' 101 is refused.
                If CInt(ChpPressed.Text) > 100 Then MessageBox.Show("La valeur doît être inférieur à 100 !.", "Format Error", MessageBoxButtons.OK) : e.Cancel = True

        End Select

    End Sub

    '------------------------------------------------------
    '-- SUB SAVE REGISTRE VALUE
    '------------------------------------------------------

    Private Sub SetRegValues()

        '** Element Diamètre
        SetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DAxeFactor", ChpDAxeFactor.Text, False)
        SetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DLtScale", ChpDLtScale.Text, False)
        ' The percentage field is stored as a double under its own key, alongside the four factor
        ' and scale values.
        SetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDPercentArc", ChpPercentArc.Text, False)
        SetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDAxeFactor", ChpDDAxeFactor.Text, False)
        SetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDLtScale", ChpDDLtScale.Text, False)

    End Sub

    '------------------------------------------------------
    '-- SUB GET REGISTRE VALUE
    '------------------------------------------------------

    Private Sub GetRegValues()

        '** Element Diamètre
        ChpDAxeFactor.Text = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DAxeFactor", 1.2, False).ToString()
        ChpDLtScale.Text = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DLtScale", 0.1, False).ToString()
        ' Each key matches the one SetRegValues writes, with 50.0 passed here for the percentage.
        ChpPercentArc.Text = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDPercentArc", 50.0, False).ToString()
        ChpDDAxeFactor.Text = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDAxeFactor", 1.2, False).ToString()
        ChpDDLtScale.Text = MelviBex.CsRegistre.GetRegDouble(MelviBex.RegRootKey.CurrentUser, REG_SECTION_SSELEMENTS, "DDLtScale", 0.1, False).ToString()

    End Sub

End Class
