' A dialog for entering a material: its name, folder, insertion layer, URL and a welding flag.
' Each property setter stores the value as a baseline and also puts it in a control, while each
' getter reads the control back. IsModified compares the two. While the material name is empty,
' the layer, folder and OK controls stay disabled.
Option Compare Text

Imports MelviBex
Imports Infragistics.Win.UltraWinGrid

Public Class CFInsDlgMateriel

    Private Sub CFInsDlgMateriel_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs once the form first appears, so the enabled state matches whatever name was set
        ' before showing; ChpMateriel_ValueChanged keeps it current afterwards.
        CbLayers.Enabled = Not (ChpMateriel.Text = String.Empty)
        ChpFolderPath.Enabled = Not (ChpMateriel.Text = String.Empty)
        BtnOk.Enabled = Not (ChpMateriel.Text = String.Empty)
    End Sub

#Region "Accesseurs"
    Dim m_Materiel As String
    Public Property Materiel As String
        Get
            Return ChpMateriel.Text
        End Get
        Set(value As String)
            m_Materiel = value
            ChpMateriel.Text = value
        End Set
    End Property

    Dim m_FolderPath As String
    Public Property FolderPath As String
        Get
            Return ChpFolderPath.Text
        End Get
        Set(value As String)
            ' With Option Compare Text, Nothing also equals String.Empty here, so a missing path
            ' falls back to the library path.
            If (value = String.Empty) Then value = CsFileFolder.GetBiblioPath
            m_FolderPath = value
            ChpFolderPath.Text = value
        End Set
    End Property

    Public Property InsItemName As String
        Get
            Return Me.CbLayers.Text
        End Get
        Set(value As String)
            ' An empty layer name becomes "0", and that "0" is also the baseline, so it does not
            ' count as a modification.
            If (value = String.Empty) Then value = "0"
            m_InsLayerName = value
            Me.CbLayers.Text = value
        End Set
    End Property
    Dim m_InsLayerName As String

    Dim m_IsSoudure As Boolean
    Public Property IsSoudure As Boolean
        Get
            Return CkIsSoudure.Checked
        End Get
        Set(value As Boolean)
            m_IsSoudure = value
            CkIsSoudure.Checked = value
        End Set
    End Property

    '
    ' Dans le cas de SELREVEL le Lien Internet
    '
    Dim m_URL As String
    Public Property URL As String
        Get
            Return ChpURL.Text
        End Get
        Set(value As String)
            ChpURL.Text = value
            m_URL = value
        End Set
    End Property

    '
    ' Seule une liste de valeurs peut être affectée directement
    '
    Public WriteOnly Property LayersValueList As Infragistics.Win.ValueList
        Set(value As Infragistics.Win.ValueList)
            ' Existing items are cleared before the new list is attached, so old entries do not
            ' stay in the combo.
            CbLayers.Clear()
            CbLayers.ValueList = value
        End Set
    End Property
#End Region

#Region "Un matériel spécifique est-il en cours de modification"
    '
    ' Cette propriété permet de savoir si un matériel spécifique est en cours de modification
    '
    Public ReadOnly Property IsModified As Boolean
        Get
            Return Me.GetIsModified()
        End Get
    End Property

    ''' <summary>
    ''' Contrôle des valeurs de la fiche de maintenance
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetIsModified() As Boolean
        ' Equals is case-sensitive even under Option Compare Text, so "Abc" versus "abc" counts as
        ' modified. Every setter must have run first, because each baseline field is dereferenced.
        Return Not m_Materiel.Equals(ChpMateriel.Text) Or
               Not m_FolderPath.Equals(ChpFolderPath.Text) Or
               Not m_InsLayerName.Equals(CbLayers.Text) Or
               Not m_URL.Equals(Me.ChpURL.Text) Or
               Not m_IsSoudure.Equals(Me.CkIsSoudure.Checked)
    End Function
#End Region

#Region "Branchement de saisie du matériel"
    Private Sub ChpFolderPath_EditorButtonClick(sender As Object, e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpFolderPath.EditorButtonClick
        With FolderBrowserDialog
            .Description = "Recherche de Dossier SELREVEL"
            .SelectedPath = CsFileFolder.GetBiblioPath()
            ' The browser starts at the library path. The chosen folder is normalised by
            ' FormatBiblioFolderPath before it is shown.
            If (.ShowDialog() = DialogResult.OK) Then ChpFolderPath.Text = CsFileFolder.FormatBiblioFolderPath(.SelectedPath)
        End With
    End Sub

    Private Sub ChpMateriel_ValueChanged(sender As Object, e As EventArgs) Handles ChpMateriel.ValueChanged
        CbLayers.Enabled = Not (ChpMateriel.Text = String.Empty)
        ChpFolderPath.Enabled = Not (ChpMateriel.Text = String.Empty)
        BtnOk.Enabled = Not (ChpMateriel.Text = String.Empty)
    End Sub
#End Region

End Class
