' Shows each block definition in the collection as a list row with its name, preview icon,
' insertion position, drawing file name and file date. The window size is kept under the current
' user's registry key. It is read at load and saved at each resize end. The list is filled when
' the form is first shown and refilled by the refresh button. While filling, the status bar LED is
' red and the progress bar counts the items.
Option Compare Text

Imports LorbeNia
Imports MelviBex
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Public Class CFAcListExtBlock
    ''' <summary>
    ''' Read at show and refresh time, so it must be assigned before the form is shown. The default
    ''' empty collection yields an empty list.
    ''' </summary>
    Private m_BlockDefinitionColl As New BlockDefinitionColl

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Falls back to the minimum size when no value has been saved yet.
        Width = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLSTDWGBLOCK", "Width", MinimumSize.Width, False)
        Height = CsRegistre.GetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLSTDWGBLOCK", "Height", MinimumSize.Height, False)
        StatusBar.Panels("Status").Text = ""
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
    End Sub

    Private Sub From_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Lets the form paint before SetList's loop blocks the interface.
        System.Windows.Forms.Application.DoEvents()
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
        SetList()
    End Sub

    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property BlockDefinitionColl() As BlockDefinitionColl
        Get
            Return (m_BlockDefinitionColl)
        End Get
        Set(ByVal value As BlockDefinitionColl)
            m_BlockDefinitionColl = value
        End Set
    End Property

    ''' <summary>
    ''' Appends rows without clearing, so refill callers must clear first. The progress maximum
    ''' equals the item count, and the bar advances once per item.
    ''' </summary>
    Private Sub SetList()

        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Red
        If m_BlockDefinitionColl.Count > 0 Then
            StatusBar.Panels("ProgressBar").ProgressBarInfo.Maximum = m_BlockDefinitionColl.Count
            For Each BItm As BlockDefinitionItem In m_BlockDefinitionColl
                Dim Itm As New Infragistics.Win.UltraWinListView.UltraListViewItem(BItm.BlockName)
                Itm.Value = BItm.BlockName
                Itm.Appearance.Image = BItm.PreviewIcon
                ' Add returns the new row's index, stored as Position: the third block gets 2.
                Dim ItmPos As Integer = Lw.Items.Add(Itm)
                Lw.Items(ItmPos).SubItems("Position").Value = ItmPos
                Lw.Items(ItmPos).SubItems("DwgFileName").Value = BItm.DwgFileName
                Lw.Items(ItmPos).SubItems("Date").Value = BItm.DwgFileInfo.LastWriteTime
                StatusBar.Panels("ProgressBar").ProgressBarInfo.Value += 1 : StatusBar.Refresh()
            Next
        End If
        StatusBar.Panels("ProgressBar").ProgressBarInfo.Value = 0
        StatusBar.Panels("BindingLed").Appearance.BackColor = Color.Lime
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Close()
    End Sub

    Public Sub ItemsClear()
        Lw.Items.Clear()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Redimensionner les colonnes à la fin du redimmensionnement de la fenêtre
    ''' </summary>
    Private Sub CFAcListExtBlock_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Saved here so the next Form_Load restores this size.
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLSTDWGBLOCK", "Width", Width, False)
        CsRegistre.SetRegDWORD(RegRootKey.HKEY_CURRENT_USER, "SSLSTDWGBLOCK", "Height", Height, False)
        Try
            With Lw
                ' DwgFileName gets the leftover width: list 800, main 200, others 180 gives
                ' 800-380-20 = 400. A negative result leaves it unchanged.
                Dim OffsetWidth As Integer = .MainColumn.Width
                With .SubItemColumns
                    For Each Cln As Infragistics.Win.UltraWinListView.UltraListViewSubItemColumn In Lw.SubItemColumns
                        ' Option Compare Text makes this key test case-insensitive.
                        If Cln.Key <> "DwgFileName" Then
                            OffsetWidth += Cln.Width
                        End If
                    Next
                    Dim DwgWidth As Integer = Lw.Width - OffsetWidth - 20
                    If DwgWidth >= 0 Then
                        .Item("DwgFileName").Width = DwgWidth
                    End If
                End With
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnActualise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnActualise.Click
        ' Clearing first keeps SetList from duplicating rows.
        Lw.Items.Clear()
        SetList()
    End Sub
End Class
