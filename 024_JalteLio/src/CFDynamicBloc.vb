' A form lets the user choose or type a block name from a list the caller supplies, and reports
' whether a name was given. The caller sets DynBlockName and ListDynBlocks before showing it. When
' shown, the combo box is filled from that list, keeping only dynamic entries while
' OptBlockDynamic is checked. OK stores the trimmed text and sets IsDynamic to whether that text
' is non-empty.
Option Compare Text
Public Class CFDynamicBloc

    Private m_DynBlockName As String
    Private m_IsDynamic As Boolean
    Private m_ListDynBlocks As MelviBex.DynBlockListColl

    Public Property DynBlockName() As String
        Get
            Return (m_DynBlockName)
        End Get
        Set(ByVal value As String)
            m_DynBlockName = value
        End Set
    End Property
    Public Property IsDynamic() As Boolean
        Get
            Return (m_IsDynamic)
        End Get
        Set(ByVal value As Boolean)
            m_IsDynamic = value
        End Set
    End Property
    Property ListDynBlocks() As MelviBex.DynBlockListColl
        Get
            Return m_ListDynBlocks
        End Get
        Set(ByVal Value As MelviBex.DynBlockListColl)
            m_ListDynBlocks = Value
        End Set
    End Property

    Private Sub CFAcDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.CbDynBlockName.Text = m_DynBlockName
        Me.CbDynBlockName.Items.Clear()
        ' When the list has entries, this overwrites the name just assigned with the first listed
        ' item, so the preset name stays only when the list is Nothing or empty.
        SetListDynBlocks()
    End Sub

    Private Sub BtnEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click, BtnUpCase.Click
        ' Option Compare Text makes these name matches case-insensitive.
        Select Case DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name
            Case "BtnUpCase"
                Me.CbDynBlockName.Text = Me.CbDynBlockName.Text.ToUpper
            ' Cancel leaves both properties at their earlier values.
            Case "BtnAnnuler"
            Case "BtnOk"
                Me.m_DynBlockName = Me.CbDynBlockName.Text.Trim
                ' Whitespace-only input such as "  " trims to "" and gives IsDynamic False.
                If Me.m_DynBlockName = "" Then
                    Me.m_IsDynamic = False
                Else
                    Me.m_IsDynamic = True
                End If
        End Select
    End Sub

    Private Sub SetListDynBlocks()

        If Me.m_ListDynBlocks IsNot Nothing Then
            If Me.m_ListDynBlocks.Count > 0 Then
                With Me.CbDynBlockName
                    .Items.Clear()
                    ' Clearing the selection and text leaves the box blank when no entry passes
                    ' the filter.
                    .SelectedIndex = -1
                    .Text = String.Empty
                    For I As Integer = 0 To Me.m_ListDynBlocks.Count - 1
                        If Me.OptBlockDynamic.Checked Then
                            If Me.m_ListDynBlocks(I).IsDynamic Then
                                .Items.Add(Me.m_ListDynBlocks(I).BlockName)
                            End If
                        Else
                            .Items.Add(Me.m_ListDynBlocks(I).BlockName)
                        End If
                    Next
                    If .Items.Count > 0 Then
                        .SelectedIndex = 0
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub OptBlockDynamic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptBlockDynamic.CheckedChanged
        ' Each toggle rebuilds the list and discards any typed text.
        SetListDynBlocks()
    End Sub
End Class
