' Checks a group name typed in the dialog against the config rows and cancels validation if that
' name already exists. In edit mode, an unchanged name is not checked; Option Compare Text makes
' that comparison case-insensitive.
Option Compare Text

Imports System.ComponentModel

Public Class CFAcDlgConfigLayer

#Region "Chmp public "

    Friend ConfigDataRowCollection As System.Data.DataRowCollection

    Friend EditMode As Boolean

    Friend HoldValue As String

#End Region

    Private Function ExitGroupe(ByVal StrGroupeName As String) As Boolean
        ' Contains looks the name up by the primary key of the rows' table, so that table must
        ' have one.
        ExitGroupe = ConfigDataRowCollection.Contains(StrGroupeName)
    End Function

    Private Sub ChpGroupeName_OnValidated(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpGroupeName.OnValidated
        If Not EditMode OrElse ChpGroupeName.Text <> HoldValue Then
            If ExitGroupe(ChpGroupeName.Text) Then
                MessageBox.Show("Ce Groupe existe déjà !.", Me.Text.Trim, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Cancelling keeps focus on the field until a free name is entered.
                e.Cancel = True
            End If
        End If
    End Sub

End Class
