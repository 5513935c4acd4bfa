' Dialog that lets the user pick a line weight from an image list, one entry per weight, each with
' a bitmap preview. When the form is shown, the list is cleared, filled in a fixed order and its
' first entry selected. Each selection change writes the chosen entry's key into m_LineWeight. The
' LineWeigth property reads and writes that same field, so a caller reads the choice back through
' it once the dialog closes. The field and the first list entry share the value -3, labelled
' "Defaut".
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Shared
Imports MelviBex

Public Class CFLineWeightDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at -3, the key of the "Defaut" entry, so a caller reading the property without any
    ''' selection having been made gets the default weight.
    ''' </summary>
    Private m_LineWeight As Int32 = -3
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub CFLineWeightDlg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing first means each showing rebuilds the list instead of appending a second copy
        ' of every entry.
        LwLineWeigth.Items.Clear()
        InitLineWeigth()
        ' Items(0) exists only because InitLineWeigth has just filled the list; it is the "Defaut"
        ' entry, so the highlight matches the field's initial -3.
        LwLineWeigth.SelectedItems.Add(LwLineWeigth.Items(0))
    End Sub
    Private Sub LwLineWeigth_ItemSelectionChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwLineWeigth.ItemSelectionChanged
        ' When the change leaves nothing selected, the previous weight is kept rather than reset.
        If e.SelectedItems.Count > 0 Then
            ' The key is the string given to Items.Add and is converted implicitly to Int32 here,
            ' e.g. "25" becomes 25; this works because every key added is an integer string.
            m_LineWeight = e.SelectedItems.Item(0).Key
        End If
    End Sub
    ''' <summary>
    ''' The setter changes only the field and does not move the list's selection.
    ''' </summary>
    Public Property LineWeigth() As Int32
        Get
            Return m_LineWeight
        End Get
        Set(ByVal Weight As Integer)
            m_LineWeight = Weight
        End Set
    End Property
    ''' <summary>
    ''' The order of the calls fixes the display order, and "Defaut" must stay first because the
    ''' Shown handler selects index 0. Each key is the weight in hundredths of a millimetre, e.g.
    ''' key 53 is shown as "0.53mm". The bitmap call receives that same number.
    ''' </summary>
    Private Sub InitLineWeigth()
        With LwLineWeigth
            With .Items.Add("-3", "Defaut").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(-3, 128, 16)
            End With
            With .Items.Add("0", "0.00mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(0, 128, 16)
            End With
            With .Items.Add("5", "0.05mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(5, 128, 16)
            End With
            With .Items.Add("9", "0.09mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(9, 128, 16)
            End With
            With .Items.Add("13", "0.13mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(13, 128, 16)
            End With
            With .Items.Add("15", "0.15mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(15, 128, 16)
            End With
            With .Items.Add("18", "0.18mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(18, 128, 16)
            End With
            With .Items.Add("20", "0.20mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(20, 128, 16)
            End With
            With .Items.Add("25", "0.25mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(25, 128, 16)
            End With
            With .Items.Add("30", "0.30mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(30, 128, 16)
            End With
            With .Items.Add("35", "0.35mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(35, 128, 16)
            End With
            With .Items.Add("40", "0.40mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(40, 128, 16)
            End With
            With .Items.Add("50", "0.50mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(50, 128, 16)
            End With
            With .Items.Add("53", "0.53mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(53, 128, 16)
            End With
            With .Items.Add("60", "0.60mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(60, 128, 16)
            End With
            With .Items.Add("70", "0.70mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(70, 128, 16)
            End With
            With .Items.Add("80", "0.80mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(80, 128, 16)
            End With
            With .Items.Add("90", "0.90mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(90, 128, 16)
            End With
            With .Items.Add("100", "1.00mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(100, 128, 16)
            End With
            With .Items.Add("106", "1.06mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(106, 128, 16)
            End With
            With .Items.Add("120", "1.20mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(120, 128, 16)
            End With
            With .Items.Add("140", "1.40mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(140, 128, 16)
            End With
            With .Items.Add("158", "1.58mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(158, 128, 16)
            End With
            With .Items.Add("200", "2.00mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(200, 128, 16)
            End With
            With .Items.Add("211", "2.11mm").Appearance
                .Image = CsAcColor.GetLineWeightBitmap(211, 128, 16)
            End With
        End With
    End Sub
End Class
