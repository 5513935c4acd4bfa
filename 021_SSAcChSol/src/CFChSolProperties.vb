' Edits one loop record held in a shared PropertiesColl and saves the window size between
' sessions. The caller assigns PrpColl and then calls SetProperties, which copies each keyed value
' into its field. Only the OK button runs GetProperties, which writes the editable fields back
' into that same collection; Annuler leaves it untouched. While the user types, the Validated
' handlers work out the setting from the flow rate and the total length from the three partial
' lengths. Hover handlers show a French caption for each field in LblRemarque and clear it on
' mouse leave, and Enter in some fields moves focus along the tab order.
Option Compare Text
Imports MelviBex
Imports LorbeNia
Imports Infragistics
Public Class CFChSolProperties
    '
    '
#Region "Form_Commun"
    '--------------------------------------------------------------------------------------------------------
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Dim val As Integer
        '
        val = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.rkHKeyCurrentUSER, "SSCHSOL", "CFChSolProperties_Width", Me.MinimumSize.Width, False)
        ' The width comes from HKEY_CURRENT_USER under "SSCHSOL" and falls back to
        ' MinimumSize.Width when no value is stored, so the first opening uses the designer
        ' minimum.
        Me.Width = val
        val = MelviBex.CsRegistre.GetRegDWORD(MelviBex.RegRootKey.rkHKeyCurrentUSER, "SSCHSOL", "CFChSolProperties_Height", Me.MinimumSize.Height, False)
        ' The height works the same way, with MinimumSize.Height as the default when nothing is
        ' stored.
        Me.Height = val
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.rkHKeyCurrentUSER, "SSCHSOL", "CFChSolProperties_Width", Me.Width, False)
        ' Both sizes are written on every Closing event, so the next Form_Load restores whatever
        ' size the window had when it last closed.
        MelviBex.CsRegistre.SetRegDWORD(MelviBex.RegRootKey.rkHKeyCurrentUSER, "SSCHSOL", "CFChSolProperties_Height", Me.Height, False)
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub CFChSolProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '
        System.Windows.Forms.Application.DoEvents()
        '
    End Sub
#End Region
    '
    '
#Region "Form_Interface"
    '--------------------------------------------------------------------------------------------------------
    Private m_PrpColl As PropertiesColl
    '--------------------------------------------------------------------------------------------------------
    Public Property PrpColl() As PropertiesColl
        Get
            ' The same instance is read by SetProperties and written by GetProperties, so edits
            ' made with OK are visible to whoever holds this collection.
            Return m_PrpColl
        End Get
        Set(ByVal value As PropertiesColl)
            ' Assign this before calling SetProperties, because m_PrpColl.Count on Nothing throws
            ' a NullReferenceException.
            m_PrpColl = value
        End Set
    End Property
    '--------------------------------------------------------------------------------------------------------
    Public Function SetProperties() As Boolean
        '
        If m_PrpColl.Count > 0 Then
            '
            ChpLocal.Text = m_PrpColl.Key("LOCALNAME").Data
            ' Every field is filled here, including LONG_ZI, LONG_ZE and LHORIZONTAL, which are
            ' shown for reading and also feed the total length computed in Chp_Validated.
            ChpNoBoucle.Text = m_PrpColl.Key("NOBOUCLE").Data
            ChpNoColonne.Text = m_PrpColl.Key("NOCOLON").Data
            ChpNoCollecteur.Text = m_PrpColl.Key("NOCOLEC").Data
            ChpLongueurZI.Text = m_PrpColl.Key("LONG_ZI").Data
            ChpEcartZI.Text = m_PrpColl.Key("ECART_ZI").Data
            ChpNbInt.Text = m_PrpColl.Key("NB_ZI").Data
            ChpLongueurZE.Text = m_PrpColl.Key("LONG_ZE").Data
            ChpEcartZE.Text = m_PrpColl.Key("ECART_ZE").Data
            ChpNbExt.Text = m_PrpColl.Key("NB_ZE").Data
            ChpLHORIZONTAL.Text = m_PrpColl.Key("LHORIZONTAL").Data
            ChpLDEPART.Text = m_PrpColl.Key("LDEPART").Data
            ChpLFIN.Text = m_PrpColl.Key("LFIN").Data
            ChpLTOTALE.Text = m_PrpColl.Key("LTOTALE").Data
            ChpDebit.Text = m_PrpColl.Key("DEBIT").Data
            ChpReglage.Text = m_PrpColl.Key("REGLAGE").Data
            ' The diameter list receives the stored value directly as its Value, not as text, and
            ' GetProperties later reads it back the same way.
            LstDiamètre.Value = m_PrpColl.Key("DIEXT").Data
            '
            SetProperties = True
            '
        Else
            ' With an empty collection nothing is copied, so the fields keep their designer values
            ' and the caller can test the False result.
            SetProperties = False
        End If
        '
    End Function
    '--------------------------------------------------------------------------------------------------------
    Private Sub GetProperties()
        '
        m_PrpColl.Key("LOCALNAME").Data = ChpLocal.Text
        ' Runs only from OK. The read-only fields LONG_ZI, LONG_ZE and LHORIZONTAL are not written
        ' back here. Identifiers and spacings are stored as text and lengths as Double.
        m_PrpColl.Key("NOBOUCLE").Data = ChpNoBoucle.Text
        m_PrpColl.Key("NOCOLON").Data = ChpNoColonne.Text
        m_PrpColl.Key("NOCOLEC").Data = ChpNoCollecteur.Text
        m_PrpColl.Key("ECART_ZI").Data = ChpEcartZI.Text
        m_PrpColl.Key("ECART_ZE").Data = ChpEcartZE.Text
        m_PrpColl.Key("NB_ZI").Data = ChpNbInt.Text
        m_PrpColl.Key("NB_ZE").Data = ChpNbExt.Text
        m_PrpColl.Key("LDEPART").Data = Convert.ToDouble(ChpLDEPART.Text)
        m_PrpColl.Key("LFIN").Data = Convert.ToDouble(ChpLFIN.Text)
        m_PrpColl.Key("LTOTALE").Data = Convert.ToDouble(ChpLTOTALE.Text)
        m_PrpColl.Key("DEBIT").Data = Convert.ToDouble(ChpDebit.Text)
        m_PrpColl.Key("REGLAGE").Data = Convert.ToDouble(ChpReglage.Text)
        ' The diameter is written last, and only when all five numeric conversions above have
        ' succeeded.
        m_PrpColl.Key("DIEXT").Data = LstDiamètre.Value
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub BtnClick(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        '
        Dim Btn As Infragistics.Win.Misc.UltraButton
        '
        Btn = CType(sender, Infragistics.Win.Misc.UltraButton)
        ' The two buttons share one handler and are told apart by control name. BtnAnnuler does
        ' nothing, so the collection keeps the values loaded by SetProperties.
        Select Case Btn.Name
            '
            Case "BtnAnnuler"
                '
            Case "BtnOk"
                '
                Me.GetProperties()
                '
        End Select
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ChpDebit.Validated, ChpLFIN.Validated, ChpLDEPART.Validated
        '
        Dim Chp As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Dim Débit As Double
        '
        Chp = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Validated fires once focus has left a field. A change to ChpLDEPART or ChpLFIN
        ' recomputes ChpLTOTALE as LDEPART + LFIN + LHORIZONTAL, for example 5 + 3 + 40 = 48. The
        ' Double result is converted implicitly to text.
        Select Case Chp.Name
            '
            Case "ChpDebit"
                '
                Débit = ChpDebit.Text
                ' The field text is converted implicitly to Double on assignment. A zero flow sets
                ' the setting to "0" without going through the division.
                If Débit = 0 Then
                    ChpReglage.Text = "0"
                Else
                    ' Otherwise the setting is the flow divided by 60, for example 120 gives "2"
                    ' and 90 gives "1.5" (the decimal separator follows the culture).
                    ChpReglage.Text = CStr(Débit / 60)
                End If
                '
            Case "ChpLDEPART", "ChpLFIN"
                '
                ChpLTOTALE.Text = CDbl(ChpLDEPART.Text) + CDbl(ChpLFIN.Text) + CDbl(ChpLHORIZONTAL.Text)
                '
        End Select
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ChpHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChpNoColonne.MouseHover, ChpNoCollecteur.MouseHover, ChpNoBoucle.MouseHover, ChpEcartZI.MouseHover, ChpEcartZE.MouseHover, ChpLongueurZI.MouseHover, ChpLongueurZE.MouseHover, ChpLTOTALE.MouseHover, _
    ChpLHORIZONTAL.MouseHover, ChpLFIN.MouseHover, ChpLDEPART.MouseHover, ChpDebit.MouseHover, ChpReglage.MouseHover
        '
        Dim Chp As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        '
        Chp = CType(sender, Infragistics.Win.UltraWinEditors.UltraNumericEditor)
        ' Under Option Compare Text this Select Case compares names without regard to case, so the
        ' "ChpLHorizontal" case matches the ChpLHORIZONTAL control. ChpLocal is a different
        ' control and has its own hover and leave handlers. ChpLeave clears the caption for every
        ' field listed here. In the KeyDown handlers, SelectNextControl moves focus to the control
        ' after ChpLDEPART or BtnOk in tab order, not to those controls themselves.
        Select Case Chp.Name
            '
            Case "ChpNoColonne"
                '
                LblRemarque.Text = "No de Colonne"
                '
            Case "ChpNoCollecteur"
                '
                LblRemarque.Text = "No de Collecteur"
                '
            Case "ChpNoBoucle"
                '
                LblRemarque.Text = "No de Boucle"
                '
            Case "ChpEcartZI"
                '
                LblRemarque.Text = "Ecartement de la zone Intérieur"
                '
            Case "ChpEcartZE"
                '
                LblRemarque.Text = "Ecartement de la zone Extérieur"
                '
            Case "ChpLongueurZI"
                '
                LblRemarque.Text = "Longueur de la zone Intérieur"
                '
            Case "ChpLongueurZE"
                '
                LblRemarque.Text = "Longueur de la zone Extérieur"
                '
            Case "ChpLHorizontal"
                '
                LblRemarque.Text = "Longueur Horizontal de la boucle"
                '
            Case "ChpLDEPART"
                '
                LblRemarque.Text = "Longueur de Départ de la boucle"
                '
            Case "ChpLFIN"
                '
                LblRemarque.Text = "Longueur de Fin de la boucle"
                '
            Case "ChpLTOTALE"
                '
                LblRemarque.Text = "Longueur Totale de la boucle"
                '
            Case "ChpDebit"
                '
                LblRemarque.Text = "Débit de la boucle"
                '
            Case "ChpReglage"
                '
                LblRemarque.Text = "Réglage de la boucle"
                '
        End Select
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ChpLocal_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChpLocal.MouseHover
        '
        LblRemarque.Text = "Nom ou désignation du Local"
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ChpLocal_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ChpLocal.MouseLeave
        '
        LblRemarque.Text = ""
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ChpReglage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChpReglage.KeyDown
        '
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            '
            Me.SelectNextControl(ChpLDEPART, True, True, True, True)
            '
        End If
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub LstDiamètre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LstDiamètre.KeyDown
        '
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            '
            Me.SelectNextControl(BtnOk, True, True, True, True)
            '
        End If
        '
    End Sub
    '--------------------------------------------------------------------------------------------------------
    Private Sub ChpLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ChpNoColonne.MouseLeave, ChpNoCollecteur.MouseLeave, ChpNoBoucle.MouseLeave, ChpEcartZI.MouseLeave, ChpEcartZE.MouseLeave _
    , ChpLongueurZI.MouseLeave, ChpLongueurZE.MouseLeave, ChpLTOTALE.MouseLeave, ChpLHORIZONTAL.MouseLeave, ChpLFIN.MouseLeave, ChpLDEPART.MouseLeave, ChpDebit.MouseLeave, ChpReglage.MouseLeave
        '
        LblRemarque.Text = ""
        '
    End Sub
#End Region
    '
End Class
