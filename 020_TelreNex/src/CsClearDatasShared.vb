' Holds project-wide shared members: a field-name constant and a routine that turns a
' ClearDataResult into a modal message box. The routine chooses the text, title and icon from the
' result code and returns nothing to the caller.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Windows.Forms
#End Region


''' <summary>
''' Classe Shared du Projet
''' </summary>
Public Class CsClearDatasShared

    ''' <summary>
    ''' Nom de Champ Utilisateur
    ''' </summary>
    Public Const CREATE_FIELD_USER As String = "USER"

    ''' <summary>
    ''' Message
    ''' </summary>
    Public Shared Sub MsgClearDataResult(iResult As ClearDataResult)
        ' The two "no data" results use an Information icon and each listed error result uses an
        ' Error icon. A value with no Case here falls through and shows nothing.
        Select Case iResult
            ' Empty branch, so a None result produces no dialog.
            Case ClearDataResult.None
            Case ClearDataResult.NotDataSource
                ' MessageBox.Show is modal and blocks the calling thread until the user clicks OK.
                MessageBox.Show("Aucune Data à Clearr de la Base Source !.", "Aucune Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ClearDataResult.NotDataCible
                MessageBox.Show("Aucune Data dans la base Cible !.", "Aucune Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case ClearDataResult.ErrorDbSource
                MessageBox.Show("Erreur lors de l'ourverture de la Base Source !.", "Erreur Base Source", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ClearDataResult.ErrorDbCible
                MessageBox.Show("Erreur lors de l'ourverture de la Base Cible !.", "Erreur Base Cible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ClearDataResult.ErrorDatasource
                MessageBox.Show("Erreur dans les Data de la Base Source !.", "Erreur Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ClearDataResult.ErrorDataCible
                MessageBox.Show("Erreur dans les Data de la Base Cible !.", "Erreur Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case ClearDataResult.ErrorClear
                MessageBox.Show("Erreur d'Initialisation !.", "Erreur d'Initialisation ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Only this exact code reaches the generic text; other unlisted codes show no message
            ' at all.
            Case ClearDataResult.ErrorUnknow
                MessageBox.Show("Erreur inconnue ou non répertoriée !.", "Erreur inconnue ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

    End Sub


End Class
