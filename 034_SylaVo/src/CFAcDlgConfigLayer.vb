' Validates the group name field, refusing a name already present in the configuration rows unless
' it is the unchanged name being edited.
Option Compare Text

Imports System.ComponentModel
Imports Infragistics.Win

Public Class CFAcDlgConfigLayer

  ''' <summary>
  ''' Must be set before validation runs; Contains searches it by primary key.
  ''' </summary>
  Friend ConfigDataRowCollection As DataRowCollection

  Friend EditMode As Boolean
  Friend HoldValue As String

  '-------------------------------------------------------------------------------------------------
  Public Sub New()
    ' Cet appel est requis par le concepteur.
    InitializeComponent()
    ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
  End Sub

  '-------------------------------------------------------------------------------------------------
  Private Function ExitGroupe(ByVal StrGroupeName As String) As Boolean
    Return ConfigDataRowCollection.Contains(StrGroupeName)
  End Function

  Private Sub ChpGroupeName_OnValidated(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ChpGroupeName.OnValidated

    ' Text comparison ignores case, so editing "Alpha" to "ALPHA" skips the lookup.
    If (Not EditMode OrElse ChpGroupeName.Text <> HoldValue) AndAlso ExitGroupe(ChpGroupeName.Text) Then
      MessageBox.Show("Ce Groupe existe déjà !.", Me.Text.Trim, MessageBoxButtons.OK, MessageBoxIcon.Warning)
      e.Cancel = True
    End If
  End Sub

End Class
