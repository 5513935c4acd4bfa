' Holds one numeric factor in the ChpFm editor and shows it to the user as a percentage. Form_Load
' attaches csPercentageDataFilter, so Facteur works with a fraction while the field shows that
' value times 100. OK and Cancel share one handler that closes the dialog, and Enter in the field
' moves focus on.
Option Compare Text
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports CalriBexInfragisticsShared
Imports LanvoVia.CsHandleValidation
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Public Class CFDlgFmMateriel
    Private m_FormLoaded As Boolean
    Private m_FormLoadError As Boolean
    Private m_Facteur As Double
    ''' <summary>
    ''' The getter reads the editor through CDbl each time, so it reflects edits; once the filter is
    ''' attached, a displayed 25 gives 0.25.
    ''' </summary>
    Public Property Facteur() As Double
        Get
            m_Facteur = CDbl(ChpFm.Value)
            Return m_Facteur
        End Get
        Set(ByVal Value As Double)
            m_Facteur = Value
            ChpFm.Value = m_Facteur
        End Set
    End Property
    Private Sub SetRegValues()
    End Sub

    Private Sub GetRegValues()
    End Sub
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            ' m_FormLoaded only becomes True in Form_Shown, so it is still False on the first load
            ' and the filter gets attached.
            If Not m_FormLoaded Then
                ChpFm.DataFilter = New csPercentageDataFilter

            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture du dialogue" & vbCrLf &
                            ex.Message, "Form_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SetRegValues()
        ChpFm.SelectAll()

    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        m_FormLoaded = True
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        Dim uBtn As UltraButton
        uBtn = CType(sender, UltraButton)
        Select Case uBtn.Name
            ' Option Compare Text makes this match case-insensitive, so a button named BtnOk lands
            ' here.
            Case "BtnOK"
                SetRegValues()
                Me.Close()
            Case "BtnAnnuler"
                Me.Close()
        End Select
    End Sub

    Private Sub ChpFm_KeyDown(sender As Object, e As KeyEventArgs) Handles ChpFm.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(ChpFm, True, True, True, True)
        End If
    End Sub
End Class
