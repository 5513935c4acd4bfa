' Edits a PtsItem in a dialog. On showing, the item's diameter, label, K value and type are copied
' into the controls, and they are written back whenever a field is validated or a button is
' clicked. Buttons hide the form rather than close it, and SelectPickedValue tells the caller
' whether to pick a diameter, a K value or nothing. PtsItem must be set before the form is shown.
Option Compare Text
Imports SSAcTools.Math
Imports SolvoZo.AcadInit
Imports Infragistics.Win

Public Class CFPts
    Private m_sPickValue As PtsPickedValue
    Private m_sPickCanceled As Boolean
    Private m_PtsItem As PtsItem
    Public Property PtsItem() As PtsItem
        Get
            Return m_PtsItem
        End Get
        Set(ByVal value As PtsItem)
            m_PtsItem = value
        End Set
    End Property
    Public Property SelectPickedCanceled() As Boolean
        Get
            Return m_sPickCanceled
        End Get
        Set(ByVal value As Boolean)
            m_sPickCanceled = value
        End Set
    End Property
    Public Property SelectPickedValue() As PtsPickedValue
        Get
            Return m_sPickValue
        End Get
        Set(ByVal value As PtsPickedValue)
            m_sPickValue = value
        End Set
    End Property

    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Affichage du formulaire.
    ''' </summary>
    Private Sub CFAcDialog_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        ' Retry with a cancelled pick means the form is reshown after an aborted pick, so the
        ' controls keep their contents and the flag is cleared; otherwise they reload from the
        ' item.
        If (Me.DialogResult = Windows.Forms.DialogResult.Retry) And m_sPickCanceled Then
            m_sPickCanceled = False
        Else
            Call GetValues()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.None

        ChpDiamètre.Focus()
        ChpDiamètre.SelectAll()
    End Sub
    Private Sub GetValues()
        With m_PtsItem

            ' Only magnitudes are shown, so a stored -12.5 displays as 12.5.
            ChpDiamètre.Text = Math.Abs(.Diamètre)

            ChpKlabel.Text = .Klabel.ToUpper
            ChpKvalue.Text = Math.Abs(.Kvalue)
            ' The PtsTypePe value is used directly as the combo index.
            CbTypePe.SelectedIndex = .PtsTypePe
        End With
    End Sub
    ''' <summary>
    ''' If CDbl cannot convert a field, the exception is swallowed and updating stops there; fields
    ''' assigned before it keep their new values.
    ''' </summary>
    Private Sub SetValues()
        Try
            With m_PtsItem
                .Diamètre = Math.Abs(CDbl(ChpDiamètre.Text))
                .Klabel = ChpKlabel.Text.ToUpper
                .Kvalue = Math.Abs(CDbl(ChpKvalue.Text))
                .PtsTypePe = CbTypePe.Value
            End With
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click, BtnOk.Click, BtnPickDiamètre.Click, BtnPickKvalue.Click
        Dim MyBtn = CType(sender, Misc.UltraButton)
        ' Every button, including Annuler, writes the controls back to the item first.
        Call SetValues()
        ' Option Compare Text makes these name matches case-insensitive.
        Select Case MyBtn.Name
            Case "BtnAnnuler"
                m_sPickValue = PtsPickedValue.None
            Case "BtnOk"
                m_sPickValue = PtsPickedValue.None
            Case "BtnPickDiamètre"
                m_sPickValue = PtsPickedValue.Diamètre
            Case "BtnPickKvalue"
                m_sPickValue = PtsPickedValue.Kvalue
        End Select
        ' Hiding keeps the form and its values alive for the next Show.
        Me.Hide()
    End Sub

    Private Sub Chp_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChpKvalue.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Me.BtnOk.Select()
        End If
    End Sub
    Private Sub CbTypePe_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CbTypePe.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Moves forward from GrpTP to the next tab stop, entering nested controls and wrapping
            ' at the end.
            Me.SelectNextControl(GrpTP, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The write-then-read round trip normalizes the display, so a typed "-3" becomes 3 and the
    ''' label is upper-cased.
    ''' </summary>
    Private Sub Chp_Validated(sender As Object, e As System.EventArgs) Handles CbTypePe.Validated, ChpDiamètre.Validated, ChpKlabel.Validated, ChpKvalue.Validated
        Call SetValues()
        Call GetValues()
    End Sub
End Class
