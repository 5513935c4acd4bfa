' Dialog for entering a model name and description in new, edit or duplicate mode. The caller sets
' DataRowModel to the model table and DialogueMode before showing the dialog. Setting ModelName
' also records the starting name for later comparison. In edit and duplicate mode, leaving the
' name field checks the name against the table. A changed name that already exists shows a warning
' and cancels the exit, so the field stays in edit mode. Option Compare Text makes the change test
' ignore case.
Option Compare Text

Public Class CFAcLayersConverterDlg

#Region " Variables Privées "
   ''' <summary>
   ''' Must be set before the name field is validated. Rows.Contains needs a primary key on this
   ''' table, and the key is looked up with a single value.
   ''' </summary>
   Private m_ModelData As DataTable 'ref sur les données
   ''' <summary>
   ''' Starting name. Leaving the field with this same name skips the duplicate lookup.
   ''' </summary>
   Private m_HoldValue As String 'valeur maintenu avant la modification

   Private m_DlgMode As LycDlgMode 'mode d'édition de la clé de regroupement
#End Region

#Region " Propriétés "
   <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public WriteOnly Property DataRowModel() As DataTable
      Set(ByVal Value As DataTable)
         m_ModelData = Value
      End Set
   End Property

   <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public Property DialogueMode() As LycDlgMode
      Get
         Return m_DlgMode
      End Get
      Set(ByVal Value As LycDlgMode)
         m_DlgMode = Value
      End Set
   End Property

   <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public Property ModelName() As String
      Get
         Return ChpModelName.Text
      End Get
      Set(ByVal Value As String)
         ChpModelName.Text = Value
         m_HoldValue = Value
      End Set
   End Property

   <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Public Property Description() As String
      Get
         Return ChpDescription.Text
      End Get
      Set(ByVal Value As String)
         ChpDescription.Text = Value
      End Set
   End Property

#End Region

#Region " Méthodes Privées "
   Private Function ExitModel(ByVal ModelName As String) As Boolean
      ' The lookup uses the current text of the name field.
      Return m_ModelData.Rows.Contains(New Object() {ChpModelName.Text})
   End Function

   Private Sub SetValue()
      Dim Ressource As New System.Resources.ResourceManager(GetType(CFAcLayersConverterDlg))

      ' Each mode picks its own icon from the form's resources and its own title. A mode not
      ' listed leaves both unchanged.
      Select Case m_DlgMode
         Case LycDlgMode.NewModel
            Me.Icon = CType(Ressource.GetObject("NewModel"), System.Drawing.Icon)
            Me.Text = " Nouveau Modèle"
         Case LycDlgMode.EditModel
            Me.Icon = CType(Ressource.GetObject("EditModel"), System.Drawing.Icon)
            Me.Text = " Edite le Nom du Modèle"
         Case LycDlgMode.DuplicateModel
            Me.Icon = CType(Ressource.GetObject("DuplicateModel"), System.Drawing.Icon)
            Me.Text = " Dupliquer le Modèle"
      End Select
   End Sub

   Private Sub ChpModelName_BeforeExitEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
      Handles ChpModelName.BeforeExitEditMode

      ' NewModel mode does no duplicate check here.
      If ((m_DlgMode = LycDlgMode.EditModel) Or _
          (m_DlgMode = LycDlgMode.DuplicateModel)) Then
         ' The comparison ignores case under Option Compare Text. For example, changing "Plan" to
         ' "PLAN" counts as unchanged and is accepted without a lookup.
         If ChpModelName.Text <> m_HoldValue Then
            If ExitModel(ChpModelName.Text) Then
               MessageBox.Show("Ce Modèle existe déjà !.", Me.Text.Trim, MessageBoxButtons.OK, MessageBoxIcon.Warning)
               ' Cancelling keeps the user in the name field until the name is changed or
               ' restored.
               e.Cancel = True
               Exit Sub
            End If
         End If
      End If
   End Sub


#End Region


End Class
