' Lists the layer groups from the LyIsol_GroupeName table and returns the groups the user picks.
' On the first Shown event, the two option checkboxes are restored from the registry and then the
' list is filled. After that, two handlers keep checking and selecting an item in step. Each
' item's icon shows whether it is picked, with the icons swapped while CkInverse is checked. The
' filter button copies the selected group names into ListLayers and sets ApplyFilter, and both it
' and OK write the checkbox states back to the registry.
#Region "Imports directives"
Imports TelreNex.DsAcLyIsol

#End Region 'Imports directives

Public Class CFAcLayerIsolDlg

#Region "Private declarations"

    ' --- DATAS ---------------------------------
    Private m_LyIsolXrefFlag As Boolean
    Private m_LyIsolFlag As Boolean
    ''' <summary>
    ''' Starts False and only the filter button sets it, so the caller can tell a filter request
    ''' from a plain OK.
    ''' </summary>
    Private m_ApplyFilter As Boolean
    ''' <summary>
    ''' Holds the GroupeName values taken from the selection at the last filter click.
    ''' </summary>
    Private m_ArrLayers As New ArrayList ' liste

    ''' <summary>
    ''' Set at the end of the first Shown run so the list is filled only once from that event.
    ''' </summary>
    Private m_FormLoaded As Boolean
    Private m_DataLoaded As Boolean
    Private m_DataXmlFile As String = String.Empty

#End Region 'Private declarations

#Region "DATA PROPERTY"
    Private m_DataLyIsolType As TelreNex.sTypeDatas
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DataType() As TelreNex.sTypeDatas
        Get
            DataType = m_DataLyIsolType
        End Get
        Set(ByVal Value As TelreNex.sTypeDatas)
            m_DataLyIsolType = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DsAcLyIsol() As TelreNex.DsAcLyIsol
        Get
            DsAcLyIsol = Ds_AcLyIsol
        End Get
        Set(ByVal value As TelreNex.DsAcLyIsol)
            ' Copies the rows into the form's own dataset rather than replacing the reference, so
            ' the getter returns that dataset. The list only shows the new rows once ListGroupe
            ' runs again, at the first Shown or on Refresh.
            Ds_AcLyIsol.Clear()
            Ds_AcLyIsol.Merge(value)
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DataXmlFile() As String
        Get
            DataXmlFile = m_DataXmlFile
        End Get
        Set(ByVal Value As String)
            m_DataXmlFile = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property LyIsolXrefFlag() As Boolean
        Get
            ' Reads the checkbox, not the field, so it reports the user's last choice. A value set
            ' before the form is shown is replaced by the stored one when Shown calls GetRegistre.
            LyIsolXrefFlag = CkLyXref.Checked
        End Get
        Set(ByVal Value As Boolean)
            CkLyXref.Checked = Value
            m_LyIsolXrefFlag = Value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property LyIsolFlag() As Boolean
        Get
            LyIsolFlag = CkInverse.Checked
        End Get
        Set(ByVal Value As Boolean)
            CkInverse.Checked = Value
            m_LyIsolFlag = Value
        End Set
    End Property

    Public ReadOnly Property ApplyFilter() As Boolean
        Get
            ApplyFilter = m_ApplyFilter
        End Get
    End Property

    ''' <summary>
    ''' Returns the list view's own live collection, so it reflects the current selection at the
    ''' moment it is read.
    ''' </summary>
    Public ReadOnly Property SelectedItems() As Infragistics.Win.UltraWinListView.UltraListViewSelectedItemsCollection
        Get
            SelectedItems = LwGroupe.SelectedItems
        End Get
    End Property

    Public ReadOnly Property ListLayers() As ArrayList
        Get
            ListLayers = m_ArrLayers
        End Get
    End Property

#End Region 'DATA PROPERTY

#Region "AFFICHAGE"

    ''' <summary>
    ''' Rebuilds the list from the dataset, with each group name as both key and value and its
    ''' description in the first subitem.
    ''' </summary>
    Private Sub ListGroupe()
        LwGroupe.Items.Clear()
        For Each LyIsolRow As TelreNex.DsAcLyIsol.LyIsol_GroupeNameRow In Ds_AcLyIsol.LyIsol_GroupeName
            Dim item As Infragistics.Win.UltraWinListView.UltraListViewItem = LwGroupe.Items.Add(LyIsolRow.GroupeName, LyIsolRow.GroupeName)
            item.SubItems(0).Value = LyIsolRow.Description
            ' New items start unselected, so they get the "off" icon, or the "on" icon while
            ' CkInverse is checked, matching the rule the other handlers apply.
            item.Appearance.Image = IIf(CkInverse.Checked, My.Resources.LayerOn16, My.Resources.LayerOFF16)

        Next
    End Sub

    Private Sub CFAcLayerIsolDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub CFAcLayerIsolDlg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets pending window messages run before the registry read and the list fill.
        Application.DoEvents()
        ' Setting the checkboxes here fires CkInverse_CheckedChanged when the stored value
        ' differs, before the list is filled on the first show.
        GetRegistre()
        If Not m_FormLoaded Then
            ListGroupe()
        End If
        LwGroupe.Select()
        LwGroupe.Refresh()
        Me.Refresh()
        m_FormLoaded = True


    End Sub

#End Region 'AFFICHAGE

#Region "BOUTONS"

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        SetRegistre()

    End Sub

    Private Sub BtnAppliquerFiltre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAppliquerFiltre.Click
        ' Emptied first so repeated clicks don't pile up names. With no selection the caller gets
        ' an empty list with ApplyFilter True.
        m_ArrLayers.Clear()
        If LwGroupe.SelectedItems.Count > 0 Then
            Dim itemEnum As Infragistics.Win.UltraWinListView.UltraListViewStateSpecificItemsCollectionBase.UltraListViewItemEnumerator = LwGroupe.SelectedItems.GetEnumerator
            Do While itemEnum.MoveNext
                Dim item As Infragistics.Win.UltraWinListView.UltraListViewItem = itemEnum.Current
                ' Value is the GroupeName given in ListGroupe, so selecting groups "A" and "C"
                ' gives ListLayers = {"A", "C"}.
                m_ArrLayers.Add(item.Value)
            Loop
        End If
        m_ApplyFilter = True
        ' Save Reg data
        SetRegistre()

    End Sub

#End Region 'BOUTONS

#Region "REGISTRE"

    ''' <summary>
    ''' Copies the checkbox states into the fields and stores them under SSLAYERISOL in
    ''' HKEY_LOCAL_MACHINE, for GetRegistre to read at the next show.
    ''' </summary>
    Private Sub SetRegistre()

        m_LyIsolFlag = CkInverse.Checked
        m_LyIsolXrefFlag = CkLyXref.Checked

        Dim NomRubReg As String = "SSLAYERISOL"
        ' --- REG --- Mise à jour ------------------------------
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, NomRubReg, "LyIsolFlag", m_LyIsolFlag, False)
        MelviBex.CsRegistre.SetRegBOOL(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, NomRubReg, "LyIsolXrefFlag", m_LyIsolXrefFlag, False)

    End Sub

    Private Sub GetRegistre()
        ' Init
        Dim NomRubReg As String = "SSLAYERISOL"
        ' When nothing is stored yet, the xref option defaults to True and the inverse option to
        ' False.
        m_LyIsolXrefFlag = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, NomRubReg, "LyIsolXrefFlag", True)
        m_LyIsolFlag = MelviBex.CsRegistre.GetRegBOOL(MelviBex.RegRootKey.HKEY_LOCAL_MACHINE, NomRubReg, "LyIsolFlag", False)

        CkLyXref.Checked = m_LyIsolXrefFlag
        CkInverse.Checked = m_LyIsolFlag

    End Sub

#End Region 'REGISTRE

#Region "GROUPE --- SELECT/CHECK"

    ''' <summary>
    ''' Makes the selection follow the check marks: every checked item is selected and every
    ''' unchecked one is deselected, and icons are set to match.
    ''' </summary>
    Private Sub LwGroupe_ItemCheckStateChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemCheckStateChangedEventArgs) _
    Handles LwGroupe.ItemCheckStateChanged
        ' Checked ListItem
        Dim myListView As Infragistics.Win.UltraWinListView.UltraListView = CType(sender, Infragistics.Win.UltraWinListView.UltraListView)
        Dim checkedItems As Infragistics.Win.UltraWinListView.UltraListViewCheckedItemsCollection = myListView.CheckedItems

        Try
            ' Events are off while the selection is changed, so that ItemSelectionChanged does not
            ' run and rewrite the check states mid-loop. The Finally block turns them back on even
            ' if the loop throws.
            myListView.EventManager.AllEventsEnabled = False
            Dim itemEnum As Infragistics.Win.UltraWinListView.UltraListViewItemsCollection.UltraListViewItemEnumerator = myListView.Items.GetEnumerator
            Do While itemEnum.MoveNext
                Dim itemList As Infragistics.Win.UltraWinListView.UltraListViewItem = itemEnum.Current
                With itemList
                    If .CheckState = CheckState.Checked Then
                        .Appearance.Image = IIf(CkInverse.Checked, My.Resources.LayerOFF16, My.Resources.LayerOn16)
                        myListView.SelectedItems.Add(itemList)
                    Else
                        .Appearance.Image = IIf(CkInverse.Checked, My.Resources.LayerOn16, My.Resources.LayerOFF16)
                        myListView.SelectedItems.Remove(itemList)
                    End If
                End With
            Loop

        Catch ex As Exception
        Finally
            myListView.EventManager.AllEventsEnabled = True
        End Try

        ' The filter button is usable only while at least one item is selected.
        BtnAppliquerFiltre.Enabled = myListView.SelectedItems.Count > 0

    End Sub

    ''' <summary>
    ''' The mirror of the check handler: selected items become checked and the rest unchecked, with
    ''' events off for the same reason.
    ''' </summary>
    Private Sub LwGroupe_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) _
      Handles LwGroupe.ItemSelectionChanged
        ' Checked ListItem
        Dim myListView As Infragistics.Win.UltraWinListView.UltraListView = CType(sender, Infragistics.Win.UltraWinListView.UltraListView)
        Dim checkedItems As Infragistics.Win.UltraWinListView.UltraListViewCheckedItemsCollection = myListView.CheckedItems

        Try
            ' When the selection becomes empty, check marks and icons are left as they were, and
            ' only the button state is updated.
            If e.SelectedItems.Count > 0 Then
                myListView.EventManager.AllEventsEnabled = False
                Dim itemEnum As Infragistics.Win.UltraWinListView.UltraListViewItemsCollection.UltraListViewItemEnumerator = myListView.Items.GetEnumerator
                Do While itemEnum.MoveNext
                    Dim itemList As Infragistics.Win.UltraWinListView.UltraListViewItem = itemEnum.Current
                    If itemList.IsSelected Then
                        itemList.Appearance.Image = IIf(CkInverse.Checked, My.Resources.LayerOFF16, My.Resources.LayerOn16)
                        itemList.CheckState = CheckState.Checked
                    Else
                        itemList.Appearance.Image = IIf(CkInverse.Checked, My.Resources.LayerOn16, My.Resources.LayerOFF16)
                        itemList.CheckState = CheckState.Unchecked
                    End If
                Loop
            End If
        Catch ex As Exception
        Finally
            myListView.EventManager.AllEventsEnabled = True
        End Try

        BtnAppliquerFiltre.Enabled = myListView.SelectedItems.Count > 0

    End Sub

#End Region 'GROUPE --- SELECT/CHECK

#Region "OUTIL"

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        ListGroupe()
    End Sub

    ''' <summary>
    ''' Redraws every icon from the selection alone. With CkInverse checked, a selected item shows
    ''' LayerOFF16 and an unselected one shows LayerOn16; unchecked, this is reversed.
    ''' </summary>
    Private Sub CkInverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkInverse.CheckedChanged
        Dim itemEnum As Infragistics.Win.UltraWinListView.UltraListViewItemsCollection.UltraListViewItemEnumerator = LwGroupe.Items.GetEnumerator
        Do While itemEnum.MoveNext
            Dim itemList As Infragistics.Win.UltraWinListView.UltraListViewItem = itemEnum.Current
            If CkInverse.Checked Then
                If itemList.IsSelected Then
                    itemList.Appearance.Image = My.Resources.LayerOFF16
                Else
                    itemList.Appearance.Image = My.Resources.LayerOn16
                End If
            Else
                If itemList.IsSelected Then
                    itemList.Appearance.Image = My.Resources.LayerOn16
                Else
                    itemList.Appearance.Image = My.Resources.LayerOFF16
                End If
            End If
        Loop

        ' Gives the list focus again and repaints it so the swapped icons show at once.
        LwGroupe.Select()
        LwGroupe.Refresh()

    End Sub

#End Region 'OUTIL

End Class 'CFAcLayerIsolDlg
