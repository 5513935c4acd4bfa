' Handles the folder list's context menu on the block form and defines the serializable folder
' types behind it. Opening the menu sets each entry's text and enabled state from the current
' list, and mirrors the first selected row's IncludeSubFolders value onto the check entry.
' Clicking an entry goes through one shared handler that adds a folder, removes a row or writes
' the check state back to the row and swaps its icon. SearchFolderCollection stores
' SearchFolderItem objects found by key. Option Compare Text makes the key comparisons below
' ignore case.
Option Compare Text

Imports System.Xml.Serialization

Partial Public Class CFAcRedefBlock
    Inherits System.Windows.Forms.Form

#Region "Control System"

    Private Sub LwSearchFolderPath_ItemSelectionChanged(sender As Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwSearchFolderPath.ItemSelectionChanged

        ' This depends on how many rows exist, not on the selection, so the button stays enabled
        ' while any row remains.
        Me.BtnRemoveFolder.Enabled = Me.LwSearchFolderPath.Items.Count > 0

    End Sub

    ''' <summary>
    ''' The menu text is set again each time the menu opens, so any text assigned elsewhere is
    ''' replaced here.
    ''' </summary>
    Private Sub CtxListFolder_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CtxListFolder.Opening

        Dim mL As ContextMenuStrip = CType(sender, ContextMenuStrip)

        Dim tsmi_1 As ToolStripItem = mL.Items("TsAddFolder")
        tsmi_1.Text = "Ajouter"
        tsmi_1.Visible = True
        tsmi_1.Enabled = True

        Dim tsmi_2 As ToolStripItem = mL.Items("TsRemoveFolder")
        tsmi_2.Text = "Supprimer"
        tsmi_2.Visible = True
        tsmi_2.Enabled = Me.LwSearchFolderPath.Items.Count > 0

        Dim tsmi_3 As ToolStripItem = mL.Items("TsIncludeSubFolder")
        tsmi_3.Text = "Inclure les sous-dossiers"
        tsmi_3.Visible = True
        tsmi_3.Enabled = Me.LwSearchFolderPath.SelectedItems.Count > 0
        ' Only the first selected row is read. With no selection, the check mark keeps its last
        ' value but the entry is disabled.
        If (Me.LwSearchFolderPath.SelectedItems.Count > 0) Then
            Dim lV_Item As Infragistics.Win.UltraWinListView.UltraListViewItem = Me.LwSearchFolderPath.SelectedItems.Item(0)
            Me.TsIncludeSubFolder.Checked = CBool(lV_Item.SubItems("IncludeSubFolders").Value)
        End If


    End Sub

    ''' <summary>
    ''' All three menu entries share this handler and are told apart by their control Name. Renaming
    ''' an entry in the designer stops its case from running.
    ''' </summary>
    Private Sub CtxListFolder_Click(sender As Object, e As EventArgs) Handles TsAddFolder.Click, TsRemoveFolder.Click, TsIncludeSubFolder.Click
        Dim lTs As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim lCts As ContextMenuStrip = CType(lTs.Owner, ContextMenuStrip)

        Select Case lTs.Name

            Case "TsAddFolder"
                AddLwSearchFolder()

            Case "TsRemoveFolder"
                ' The first selected row is removed. The remove button is then re-enabled or
                ' disabled from the rows that remain.
                If (Me.LwSearchFolderPath.SelectedItems.Count > 0) Then
                    Dim oSearchFolder As Infragistics.Win.UltraWinListView.UltraListViewItem = Me.LwSearchFolderPath.SelectedItems.Item(0)
                    Me.LwSearchFolderPath.Items.Remove(oSearchFolder)
                End If
                Me.BtnRemoveFolder.Enabled = Me.LwSearchFolderPath.Items.Count > 0

            Case "TsIncludeSubFolder"
                If (Me.LwSearchFolderPath.Items.Count > 0) Then
                    Dim oSearchFolder As Infragistics.Win.UltraWinListView.UltraListViewItem = Me.LwSearchFolderPath.SelectedItems.Item(0)
                    ' The check state of the menu entry at click time is stored on the row, so the
                    ' next time the menu opens it reads this value back.
                    oSearchFolder.SubItems("IncludeSubFolders").Value = Me.TsIncludeSubFolder.Checked

                    If (Me.TsIncludeSubFolder.Checked) Then
                        oSearchFolder.Appearance.Image = Me.ImageList.Images(9)
                    Else
                        oSearchFolder.Appearance.Image = Me.ImageList.Images(10)
                    End If

                End If

        End Select

        ' The list is redrawn after every case, including when nothing changed.
        Me.LwSearchFolderPath.Update()
        Me.LwSearchFolderPath.Refresh()

    End Sub


#End Region

End Class

#Region "Class"

''' <summary>
''' XmlInclude lets XmlSerializer handle SearchFolderItem entries held in this untyped list.
''' </summary>
<Serializable()>
<XmlInclude(GetType(SearchFolderItem))>
Public Class SearchFolderCollection
    Inherits CollectionBase

    Public Overridable Function Add(ByVal Item As SearchFolderItem) As Integer
        ' Returns the index at which the item was placed.
        Return MyBase.List.Add(Item)
    End Function

    Default Public Overridable Property Item(ByVal Index As Integer) As SearchFolderItem
        Get
            Return CType(MyBase.List(Index), SearchFolderItem)
        End Get
        Set(ByVal Value As SearchFolderItem)
            MyBase.List(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Scans in list order and returns the first item whose key matches, ignoring case. Returns
    ''' Nothing when there is no match or the list is empty.
    ''' </summary>
    Public ReadOnly Property Key(ByVal sKey As String) As SearchFolderItem
        Get
            If (MyBase.List.Count > 0) Then
                For Each itm As SearchFolderItem In MyBase.List
                    If (itm.Key = sKey) Then
                        Return itm
                    End If
                Next
            End If
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Uses the same case-insensitive scan as Key, so for a given key it returns True exactly when
    ''' Key returns an item.
    ''' </summary>
    Public Function Exist(ByVal key As String) As Boolean
        If (MyBase.List.Count > 0) Then
            For Each oItem As SearchFolderItem In MyBase.List
                If (oItem.Key = key) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    Public Shadows Sub remove(ByVal Item As SearchFolderItem)
        MyBase.List.Remove(Item)
    End Sub
End Class

<Serializable()>
Public Class SearchFolderItem

    Private m_key As String
    Public Property Key As String
        Get
            Return Me.m_key
        End Get
        Set(value As String)
            Me.m_key = value
        End Set
    End Property

    Private m_FolderName As String
    Public Property FolderName As String
        Get
            Return Me.m_FolderName
        End Get
        Set(value As String)
            Me.m_FolderName = value
        End Set
    End Property

    Private m_IncludeSubFolder As Boolean
    Public Property IncludeSubFolder As Boolean
        Get
            Return Me.m_IncludeSubFolder
        End Get
        Set(value As Boolean)
            Me.m_IncludeSubFolder = value
        End Set
    End Property

    ''' <summary>
    ''' This parameterless constructor lets XmlSerializer create items. Fields start as empty
    ''' strings and False, so they are never Nothing.
    ''' </summary>
    Public Sub New()
        Me.m_key = String.Empty
        Me.FolderName = String.Empty
        Me.IncludeSubFolder = False
    End Sub

End Class

#End Region
