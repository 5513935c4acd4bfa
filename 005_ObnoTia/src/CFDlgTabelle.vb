Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports TelreNex
Imports CalriBexInfragisticsShared

''' <summary>
''' Dialog that edits the tabelles (price factors) of one price list; CFCatalogue opens it from
''' MnuDlgTabelles. Its source was missing from the first commit: it is written here after its
''' caller and its sibling CFDlgDimension. Set Tarif and NoTabelle before DataSet_Datas; the grid
''' works on the dialog's own copy, which the caller reads back through DataSet_Datas after OK.
''' </summary>
Public Class CFDlgTabelle

    Private m_Tarif As String = String.Empty
    Private m_NoTabelle As Short
    ''' <summary>The tabelles of this price list, by number.</summary>
    Private ViewTabelles As DataView

    Public Property Tarif() As String
        Get
            Return m_Tarif
        End Get
        Set(ByVal Value As String)
            m_Tarif = Value
        End Set
    End Property

    ''' <summary>The tabelle shown as the active row when the dialog opens.</summary>
    Public Property NoTabelle() As Short
        Get
            Return m_NoTabelle
        End Get
        Set(ByVal Value As Short)
            m_NoTabelle = Value
        End Set
    End Property

    Public Property DataSet_Datas() As DsCatalogue
        Get
            Return Me.Ds_Catalogue
        End Get
        Set(ByVal Value As DsCatalogue)
            Me.LoadDatas(Value)
        End Set
    End Property

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            CsGridRessources.SetResourceFrench()
            Me.Text = " Gestion des Tabelles dans le Tarif > " & m_Tarif
            GridTabelles.DataSource = ViewTabelles
            Dim Index As Integer = ViewTabelles.Find(m_NoTabelle)
            If Index >= 0 Then GridTabelles.Rows(Index).Activate()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'ouverture de Gestion des Tabelles" & vbCrLf & ex.Message, "Form_Load", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAnnuler.Click
        ' OK commits the cell being edited before the caller reads the data.
        If sender Is BtnOk Then GridTabelles.UpdateData()
        Me.Close()
    End Sub

    Private Sub GridTabelles_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles GridTabelles.InitializeLayout
        With e.Layout.Bands(0)
            If .Columns.Exists("Tarif") Then .Columns("Tarif").Hidden = True
            If .Columns.Exists("NoTabelle") Then .Columns("NoTabelle").Header.Caption = "No Tabelle"
            .Override.AllowAddNew = AllowAddNew.TemplateOnBottom
            .Override.AllowDelete = DefaultableBoolean.True
        End With
    End Sub

    Private Function LoadDatas(ByVal DataSet As TelreNex.DsCatalogue) As Boolean
        Try
            ' Only the tabelles of this price list are shown; new rows take it as their Tarif.
            Me.Ds_Catalogue.Article_Tabelles.TarifColumn.DefaultValue = m_Tarif
            Me.Ds_Catalogue.Article_Tarifs.Merge(DataSet.Article_Tarifs)
            Me.Ds_Catalogue.Article_Tabelles.Merge(DataSet.Article_Tabelles)
            ViewTabelles = New DataView(Me.Ds_Catalogue.Article_Tabelles, "Tarif='" & Replace(m_Tarif, "'", "''") & "'", "NoTabelle", DataViewRowState.CurrentRows)
            Me.Text = " Gestion des Tabelles dans le Tarif > " & m_Tarif
            LoadDatas = True
        Catch ex As Exception
            MessageBox.Show("Erreur lors du chargement des données !." & vbCrLf & ex.Message, "SetDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

End Class
