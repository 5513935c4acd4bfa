Imports Infragistics.Win
Imports Infragistics.Win.UltraWinListView
Imports Infragistics.Win.UltraWinToolTip

''' <summary>
''' Tooltip of the Explorer tab's file list (LvwFiles): the item under the pointer shows the full
''' path of its file or folder (the item's Tag), through the form's UltraToolTipManager. Created
''' by CFInsertSym.ListViewGroupsAndToolbar.vb AcFileList_Load.
''' </summary>
Public Class ToolTipGridFolderPath

    Private ReadOnly m_ListView As UltraListView
    Private ReadOnly m_ToolTipManager As UltraToolTipManager
    Private m_LastItem As UltraListViewItem

    Public Sub New(ByVal ListView As UltraListView, ByVal ToolTipManager As UltraToolTipManager)
        m_ListView = ListView
        m_ToolTipManager = ToolTipManager
        AddHandler m_ListView.MouseMove, AddressOf ListView_MouseMove
    End Sub

    Private Sub ListView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Item As UltraListViewItem = m_ListView.ItemFromPoint(e.X, e.Y)
        If Item Is m_LastItem Then Return
        m_LastItem = Item
        Dim TipInfo As UltraToolTipInfo = m_ToolTipManager.GetUltraToolTip(m_ListView)
        m_ToolTipManager.HideToolTip()
        If Item IsNot Nothing AndAlso TypeOf Item.Tag Is IO.FileSystemInfo Then
            TipInfo.ToolTipText = CType(Item.Tag, IO.FileSystemInfo).FullName
            TipInfo.Enabled = DefaultableBoolean.True
        Else
            TipInfo.Enabled = DefaultableBoolean.False
        End If
    End Sub

End Class
