' Dialog for entering a model name and description in new, edit or duplicate mode. Setting
' ModelName also records that value as the original name. When the name field is left in edit or
' duplicate mode, a changed name that already exists in the model table shows a warning and keeps
' the field in edit. SetValue picks the window icon and title from the current mode.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win

Public Class CFAcLayersConverterDlg


    Dim m_ModelData As DataTable
    Dim m_HoldValue As String
    Dim m_DlgMode As LycDlgMode

    WriteOnly Property DataRowModel() As DataTable
        Set(ByVal Value As DataTable)
            m_ModelData = Value
        End Set
    End Property

    Property DialogueMode() As [LycDlgMode]
        Get
            Return m_DlgMode
        End Get
        Set(ByVal Value As [LycDlgMode])
            m_DlgMode = Value
        End Set
    End Property

    Property ModelName() As String
        Get
            Return ChpModelName.Text
        End Get
        Set(ByVal Value As String)
            ChpModelName.Text = Value
            ' Kept so that an unchanged name is not reported as a duplicate of itself.
            m_HoldValue = Value
        End Set
    End Property

    Property Description() As String
        Get
            Return ChpDescription.Text
        End Get
        Set(ByVal Value As String)
            ChpDescription.Text = Value
        End Set
    End Property

    '--> contrôle si le nom du modèle existe
    Private Function ExitModel(ByVal ModelName As String) As Boolean
        ' Rows.Contains searches the table's primary key, so DataRowModel must be given a table
        ' with a single-column key before this check runs.
        ExitModel = m_ModelData.Rows.Contains(New Object() {ChpModelName.Text})
    End Function

    Private Sub SetValue()
        Dim Resources As New System.Resources.ResourceManager(GetType(CFAcLayersConverterDlg))

        ' Any other mode leaves the icon and title unchanged.
        Select Case m_DlgMode

            Case LycDlgMode.NewModel
                Me.Icon = CType(Resources.GetObject("NewModel"), System.Drawing.Icon)
                Me.Text = " Nouveau Modèle"

            Case LycDlgMode.EditModel
                Me.Icon = CType(Resources.GetObject("EditModel"), System.Drawing.Icon)
                Me.Text = " Edite le Nom du Modèle"

            Case LycDlgMode.DuplicateModel
                Me.Icon = CType(Resources.GetObject("DuplicateModel"), System.Drawing.Icon)
                Me.Text = " Dupliquer le Modèle"

        End Select

    End Sub

    Private Sub ChpModelName_BeforeExitEditMode(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ChpModelName.BeforeExitEditMode
        If ((m_DlgMode = LycDlgMode.EditModel) Or (m_DlgMode = LycDlgMode.DuplicateModel)) Then
            ' With Option Compare Text this test ignores case, so editing "Plan" to "PLAN" counts
            ' as unchanged and skips the lookup.
            If ChpModelName.Text <> m_HoldValue Then
                If ExitModel(ChpModelName.Text) Then
                    MessageBox.Show("Ce Modèle existe déjà !.", Me.Text.Trim, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

End Class
