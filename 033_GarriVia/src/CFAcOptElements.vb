' Dialog that edits five numeric settings kept in one current-user registry section. When first
' displayed it fills its text fields from the stored values, checks each field's range when that
' field is validated, and writes all five fields back on OK or Apply. With text comparison mode,
' the Select Case matches on control names ignore case.
Option Compare Text
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports MelviBex
Public Class CFAcOptElements

    ''' <summary>
    ''' The read and write routines share this section and must use the same key names for a setting
    ''' to round-trip; the percent field, for example, is stored as DDPercentArc.
    ''' </summary>
    Private Const REG_SECTION_SSELEMENTS As String = "SSELEMENTS"

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Pending window messages are processed so the form can finish drawing before the registry
        ' is read and the fields are filled.
        Call System.Windows.Forms.Application.DoEvents()
        Call GetRegValues()

    End Sub

    ''' <summary>
    ''' One handler serves all three buttons and chooses the action from the sender's Name, so a
    ''' renamed button would no longer match any case. OK and Apply both save, and cancel takes no
    ''' action here.
    ''' </summary>
    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles BtnAnnuler.Click, BtnOk.Click, BtnAppliquer.Click

        Dim Nom As String
        Dim BtnClick As Infragistics.Win.Misc.UltraButton

        BtnClick = sender
        Nom = BtnClick.Name

        Select Case Nom

            Case "BtnAnnuler"

            Case "BtnOk"
                Call SetRegValues()

            Case "BtnAppliquer"
                Call SetRegValues()

        End Select

    End Sub

    ''' <summary>
    ''' A rejected value shows a message and sets e.Cancel.
    ''' </summary>
    Private Sub ChpNumeric_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpDAxeFactor.OnValidated,
                                                                                                                        ChpDLtScale.OnValidated,
                                                                                                                        ChpDDAxeFactor.OnValidated,
                                                                                                                        ChpDDLtScale.OnValidated,
                                                                                                                        ChpPercentArc.OnValidated
        Dim NomC As String
        Dim MyChamp As GaldaNex.TextBoxPlus

        MyChamp = sender
        NomC = MyChamp.Name

        Select Case NomC

            ' The scale and factor fields accept zero and any positive number; only negatives are
            ' rejected.
            Case "ChpDAxeFactor", "ChpDDAxeFactor", "ChpDLtScale", "ChpDDLtScale"
                If Convert.ToDouble(MyChamp.Text) < 0 Then
                    Call MessageBox.Show("Valeur négative !.", "Format Error", MessageBoxButtons.OK)
                    e.Cancel = True
                End If

            ' The percent field must lie between 1 and 100 after CInt rounding: 0 is rejected, 100
            ' is accepted, 101 is rejected, and 0.6 rounds to 1 and passes.
            Case "ChpPercentArc"
                If CInt(MyChamp.Text) <= 0 Then
                    Call MessageBox.Show("La valeur doît être supérieur à 0 !.", "Format Error", MessageBoxButtons.OK)
                    e.Cancel = True
                End If
                If CInt(MyChamp.Text) > 100 Then
                    Call MessageBox.Show("La valeur doît être inférieur à 100 !.", "Format Error", MessageBoxButtons.OK)
                    e.Cancel = True
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Field texts are written as they stand, with no range check repeated here.
    ''' </summary>
    Private Sub SetRegValues()

        Call CsRegistre.SetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DAxeFactor", ChpDAxeFactor.Text, False)
        Call CsRegistre.SetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DLtScale", ChpDLtScale.Text, False)

        Call CsRegistre.SetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDPercentArc", ChpPercentArc.Text, False)
        Call CsRegistre.SetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDAxeFactor", ChpDDAxeFactor.Text, False)
        Call CsRegistre.SetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDLtScale", ChpDDLtScale.Text, False)

    End Sub

    ''' <summary>
    ''' The literal passed to each read acts as that setting's default: 1.2 for both axe factors,
    ''' 0.1 for both line-type scales and 50 for the arc percentage.
    ''' </summary>
    Private Sub GetRegValues()

        ChpDAxeFactor.Text = CsRegistre.GetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DAxeFactor", 1.2, False).ToString
        ChpDLtScale.Text = CsRegistre.GetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DLtScale", 0.1, False).ToString

        ChpPercentArc.Text = CsRegistre.GetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDPercentArc", 50, False).ToString
        ChpDDAxeFactor.Text = CsRegistre.GetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDAxeFactor", 1.2, False).ToString
        ChpDDLtScale.Text = CsRegistre.GetRegDouble(RegRootKey.HkeyCurrentUser, REG_SECTION_SSELEMENTS, "DDLtScale", 0.1, False).ToString

    End Sub


End Class
