''' <summary>
''' Picker form for postal codes: setting DataRows resets the choice to -1 and fills the list with
''' one item per row, showing CodePostal with Ville as its sub-item. Double-clicking an item stores
''' that item's index and hides the form, while Escape stores -1 and hides it. The caller then reads
''' SelectedIndex, which matches the position in DataRows because SetItems adds the items in array
''' order.
''' </summary>
Public Class CFDlgCodePostal

    Dim m_Rows() As DataRow
    Dim m_SelectedIndex As Integer


    Public Property DataRows() As DataRow()
        Get
            Return m_Rows
        End Get
        Set(ByVal Value() As DataRow)
            m_Rows = Value
            Me.m_SelectedIndex = -1
            SetItems()
        End Set
    End Property

    Public ReadOnly Property SelectedIndex() As Integer
        Get
            Return m_SelectedIndex
        End Get
    End Property


    Public Sub SetItems()
        Dim Item As Infragistics.Win.UltraWinListView.UltraListViewItem
        Dim Row As DataRow

        ' Clearing first keeps items from an earlier DataRows array from mixing with the new ones.
        Me.ListView.Items.Clear()
        For Each Row In m_Rows
            Item = New Infragistics.Win.UltraWinListView.UltraListViewItem(Row("CodePostal").ToString, _
                                                New Object() {Row("Ville").ToString})
            Me.ListView.Items.Add(Item)
        Next Row
    End Sub

    Private Sub ListView_ItemDoubleClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemDoubleClickEventArgs) Handles ListView.ItemDoubleClick
        m_SelectedIndex = Me.ListView.SelectedItems(0).Index
        Me.Hide()
    End Sub


    Private Sub CFDlgCodePostal_KeyDown(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.KeyEventArgs) _
                                            Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.m_SelectedIndex = -1
                Me.Hide()
        End Select
    End Sub

End Class
