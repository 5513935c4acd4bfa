' Drives the search-folder list's context menu: opening relabels the three entries and sets which
' are enabled, and clicks are routed by entry name to add a folder, remove the first selected row
' or store the include-subfolders check on that row. Opening loads TsIncludeSubFolder.Checked from
' the selected row, so the click handler writes back a value that started from that row.
Option Compare Text
Imports System.ComponentModel
Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

    Private Sub LwSearchFolderPath_ItemSelectionChanged(sender As Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwSearchFolderPath.ItemSelectionChanged
        ' Depends on whether the list has any rows, not on the selection, matching the rule in the
        ' click handler.
        BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0
    End Sub

    Private Sub CtxListFolder_Opening(sender As Object, e As CancelEventArgs) Handles CtxListFolder.Opening
        Dim ctx As ContextMenuStrip = CType(sender, ContextMenuStrip)
        Dim SubItem As ToolStripItem = ctx.Items("TsAddFolder")
        SubItem.Text = "Ajouter"
        SubItem.Visible = True
        SubItem.Enabled = True
        SubItem = ctx.Items("TsRemoveFolder")
        SubItem.Text = "Supprimer"
        SubItem.Visible = True
        ' Removing needs rows to exist, while the subfolder entry below needs a selection because
        ' it reads the selected row.
        SubItem.Enabled = LwSearchFolderPath.Items.Count > 0
        SubItem = ctx.Items("TsIncludeSubFolder")
        SubItem.Text = "Inclure les sous-dossiers"
        SubItem.Visible = True
        SubItem.Enabled = LwSearchFolderPath.SelectedItems.Count > 0

        If LwSearchFolderPath.SelectedItems.Count > 0 Then
            Dim currentItem As Infragistics.Win.UltraWinListView.UltraListViewItem = LwSearchFolderPath.SelectedItems(0)
            TsIncludeSubFolder.Checked = CBool(currentItem.SubItems("IncludeSubFolders").Value)
        End If
    End Sub

    Private Sub CtxListFolder_Click(sender As Object, e As EventArgs) Handles TsIncludeSubFolder.Click, TsAddFolder.Click, TsRemoveFolder.Click
        Dim SubItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim CtxParent As ContextMenuStrip = CType(SubItem.Owner, ContextMenuStrip)
        ' Option Compare Text makes this name match case-insensitive.
        Select Case SubItem.Name
            Case "TsAddFolder"
                AddLwSearchFolder()
            Case "TsRemoveFolder"
                If LwSearchFolderPath.SelectedItems.Count > 0 Then
                    Dim currentItem As Infragistics.Win.UltraWinListView.UltraListViewItem = LwSearchFolderPath.SelectedItems(0)
                    LwSearchFolderPath.Items.Remove(currentItem)
                End If
                ' Keeps the remove button in step with the menu, e.g. removing the last row
                ' disables both.
                BtnRemoveFolder.Enabled = LwSearchFolderPath.Items.Count > 0
            Case "TsIncludeSubFolder"
                If LwSearchFolderPath.Items.Count > 0 Then
                    Dim currentItem As Infragistics.Win.UltraWinListView.UltraListViewItem = LwSearchFolderPath.SelectedItems(0)
                    currentItem.SubItems("IncludeSubFolders").Value = TsIncludeSubFolder.Checked
                    ' The row's icon follows the stored flag, with one image index for included
                    ' subfolders and another for not.
                    If TsIncludeSubFolder.Checked Then
                        currentItem.Appearance.Image = ImageList.Images(9)
                    Else
                        currentItem.Appearance.Image = ImageList.Images(10)
                    End If
                End If
        End Select
        ' Repaints the list so a removed row or changed icon shows at once.
        LwSearchFolderPath.Update()
        LwSearchFolderPath.Refresh()
    End Sub
End Class
