' Dialog that edits a group's name, description and three prefixes, each property reading or
' writing its text field directly. The caller supplies the mode and the group table; the mode
' picks the icon and title from the form's resources. In edit mode, leaving the name field is
' refused when the new name is empty or is already a key in the table. Option Compare Text makes
' every string comparison here case-insensitive.
Option Compare Text

Imports System.Resources
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class CFCadNormDlg
	Private m_GroupeData As Data.DataTable
	''' <summary>
	''' Name last set through GroupeName. In edit mode a name equal to it, ignoring case, skips
	''' validation, so renaming "Murs" to "MURS" passes unchecked.
	''' </summary>
	Private m_HoldValue As String
	Private m_DlgMode As CdmDlgMode

	Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	End Sub

	Public WriteOnly Property DataRowGroupe() As Data.DataTable 'DataTable
		Set(ByVal Value As Data.DataTable)
			m_GroupeData = Value
		End Set
	End Property

	Public Property DialogueMode() As CdmDlgMode
		Get
			Return m_DlgMode
		End Get
		Set(ByVal value As CdmDlgMode)
			m_DlgMode = value
		End Set
	End Property

	Public Property GroupeName() As String
		Get
			Return ChpGroupeName.Text
		End Get
		Set(ByVal value As String)
			ChpGroupeName.Text = value
			m_HoldValue = value
		End Set
	End Property

	Public Property Description() As String
		Get
			Return ChpDescription.Text
		End Get
		Set(ByVal value As String)
			ChpDescription.Text = value
		End Set
	End Property

	Public Property PrefixAlias() As String
		Get
			Return ChpPrefixAlias.Text
		End Get
		Set(ByVal value As String)
			ChpPrefixAlias.Text = value
		End Set
	End Property

	Public Property PrefixCadNorm() As String
		Get
			Return ChpPrefixCadNorm.Text
		End Get
		Set(ByVal value As String)
			ChpPrefixCadNorm.Text = value
		End Set
	End Property

	Public Property PrefixLayer() As String
		Get
			Return ChpPrefixLayer.Text
		End Get
		Set(ByVal value As String)
			ChpPrefixLayer.Text = value
		End Set
	End Property

	Private Function ExitGroupe(ByVal StrGroupeName As String) As Boolean

		' With no table, Nothing converts to False, so no name counts as existing.
		If (m_GroupeData Is Nothing) Then Return Nothing

		' Looks the name up by primary key, so the table must have a one-column primary key.
		Return (m_GroupeData.Rows.Contains(New Object() {ChpGroupeName.Text}))

	End Function

	Private Sub SetValue()
		Dim iRM As New ResourceManager(GetType(CFCadNormDlg))

		' Any other mode leaves the icon and title unchanged.
		Select Case m_DlgMode
			Case CdmDlgMode.NewGroupe
				Icon = DirectCast(iRM.GetObject("NewGroupe"), Icon)
				Text = " Nouveau Groupe"
			Case CdmDlgMode.EditGroupe
				Icon = DirectCast(iRM.GetObject("EditGroupe"), Icon)
				Text = " Edite le Nom du Groupe"
			Case CdmDlgMode.DuplicateGroupe
				Icon = DirectCast(iRM.GetObject("DuplicateGroupe"), Icon)
				Text = " Dupliquer le Groupe"
		End Select

	End Sub

	Private Sub ChpGroupeName_BeforeExitEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpGroupeName.BeforeExitEditMode

		' Moving focus to the cancel button skips validation, so leaving the field toward cancel
		' is never blocked.
		If (Me.ActiveControl.Name = "BtnAnnuler") Then Exit Sub

		If (m_DlgMode = CdmDlgMode.EditGroupe And ChpGroupeName.Text <> m_HoldValue) Then

			If (ChpGroupeName.Text = String.Empty) Then
				MessageBox.Show("Cette valeur ne pas être Vide !.", "Validation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				' Cancelling keeps focus in the field until the name is corrected.
				e.Cancel = True : Exit Sub
			End If

			If (ExitGroupe(ChpGroupeName.Text)) Then
				MessageBox.Show("Ce Groupe existe déjà !.", Me.Text.Trim, MessageBoxButtons.OK, MessageBoxIcon.Warning)
				e.Cancel = True
			End If

		End If

	End Sub

End Class
