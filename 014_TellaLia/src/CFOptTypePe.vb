' Asks the user which pipe type to use when welding between two differing element types. The
' caller sets TypePe1 and TypePe2, the Shown handler builds the prompt from both, and OK writes
' the chosen option's value back into TypePe1, while Cancel leaves it unchanged. Setting TypePe1
' also preselects its option.
Option Compare Text
Imports Infragistics.Win.UltraWinEditors
Public Class CFOptTypePe

    Public Property TypePe1 As EuPeTypePe
        Get
            Return m_TypePe1
        End Get
        Set(value As EuPeTypePe)
            m_TypePe1 = value
            ' Maps the type to an option index: Pe is 0 and PeSilent is 1. Any other value also
            ' selects 0, yet m_TypePe1 keeps the value that was passed in.
            Select Case value
                Case EuPeTypePe.Pe

                    OptTypePe.CheckedIndex = 0
                Case EuPeTypePe.PeSilent
                    OptTypePe.CheckedIndex = 1
                Case Else
                    OptTypePe.CheckedIndex = 0
            End Select
        End Set
    End Property

    Public Property TypePe2 As EuPeTypePe
        Get
            Return m_TypePe2
        End Get
        Set(value As EuPeTypePe)
            m_TypePe2 = value
        End Set
    End Property

    Public WriteOnly Property Title As String
        Set(value As String)
            If value <> String.Empty Then
                ' Each non-empty value appends another space-separated suffix to the caption
                ' rather than replacing the earlier one.
                Text = Text & " " & value
            Else

            End If
        End Set
    End Property

#Region ""
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
#End Region

#Region ""
    Private Sub CFAcDialog_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Application.DoEvents()
        LblTexte.Text = "Vous voulez souder un tuyau entre deux Type d'éléments différents !." & vbCrLf _
                        & m_TypePe1.ToString & " sur --> " & m_TypePe2.ToString & vbCrLf _
                        & "Quel Type de Tuyau <Pe> Choisissez-vous ?."
    End Sub
#End Region

#Region ""
    Private Sub BtnEvents(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAnnuler.Click, BtnOk.Click

        Select Case CType(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnAnnuler"
            Case "BtnOk"
                ' The selected option's Value is read as an integer and cast straight to
                ' EuPeTypePe.
                m_TypePe1 = CType(CInt(OptTypePe.Value), EuPeTypePe)
            Case "BtnAppliquer"
        End Select
    End Sub
#End Region

#Region "Private Fields"
    Private m_TypePe1 As EuPeTypePe = EuPeTypePe.Pe
    Private m_TypePe2 As EuPeTypePe = EuPeTypePe.Pe

#End Region

End Class
