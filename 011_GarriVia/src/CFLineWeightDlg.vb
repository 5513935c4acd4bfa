''' <summary>
''' Dialog that lets the user pick a line weight from a fixed list and returns it as an integer. The
''' caller sets LineWeigth before showing the form. On Shown, the list is filled and the entry whose
''' key matches that value is selected. Each later selection writes the chosen key back into the
''' same field, so the caller reads the user's choice from LineWeigth after the dialog closes.
''' </summary>
Public Class CFLineWeightDlg
    ''' <summary>
    ''' Starts at -3, the key of the first list entry, so the "Defaut" entry is preselected when the
    ''' caller never sets LineWeigth.
    ''' </summary>
    Private m_LineWeight As Integer = -3

    Private Sub CFLineWeightDlg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Display all the items
        Application.DoEvents()

        ' Clearing before filling keeps the list from holding duplicate keys if it is filled
        ' again.
        LwLineWeigth.Items.Clear()
        InitLineWeigth()

        ' The items exist only because InitLineWeigth has just filled the list. The entry whose key
        ' matches the current value is selected so the selection matches the starting value.
        For Each item As Infragistics.Win.UltraWinListView.UltraListViewItem In LwLineWeigth.Items
            ' Keys are strings, so the value is compared through CStr. A value with no matching
            ' key, such as 7, leaves nothing selected and the field unchanged.
            If item.Key = CStr(m_LineWeight) Then
                LwLineWeigth.SelectedItems.Add(item)
                Exit For
            End If
        Next
    End Sub

    Private Sub LwLineWeigth_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwLineWeigth.ItemSelectionChanged
        ' The event can arrive with no selected items when the selection is removed; skipping that
        ' case keeps the last chosen weight instead of reading index 0.
        If (e.SelectedItems.Count > 0) Then
            ' Every key added by InitLineWeigth is an integer string, so CInt succeeds; for
            ' example, key "25" gives 25.
            m_LineWeight = CInt(e.SelectedItems(0).Key)
        End If
    End Sub

    Public Property LineWeigth() As Integer
        Get
            Return m_LineWeight
        End Get
        Set(ByVal value As Integer)
            m_LineWeight = value
        End Set
    End Property

    ''' <summary>
    ''' Each key is the weight in hundredths of a millimetre, and the text shows it divided by 100;
    ''' for example, 53 becomes "0.53mm". The image for each entry is drawn at 128 by 16 from the
    ''' same number.
    ''' </summary>
    Private Sub InitLineWeigth()
        With Me.LwLineWeigth

            .Items.Add("-3", "Defaut").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(-3, 128, 16)
            .Items.Add("0", "0.00mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(0, 128, 16)
            .Items.Add("5", "0.05mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(5, 128, 16)
            .Items.Add("9", "0.09mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(9, 128, 16)
            .Items.Add("13", "0.13mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(13, 128, 16)
            .Items.Add("15", "0.15mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(15, 128, 16)
            .Items.Add("18", "0.18mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(18, 128, 16)
            .Items.Add("20", "0.20mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(20, 128, 16)
            .Items.Add("25", "0.25mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(25, 128, 16)
            .Items.Add("30", "0.30mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(30, 128, 16)
            .Items.Add("35", "0.35mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(35, 128, 16)
            .Items.Add("40", "0.40mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(40, 128, 16)
            .Items.Add("50", "0.50mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(50, 128, 16)
            .Items.Add("53", "0.53mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(53, 128, 16)
            .Items.Add("60", "0.60mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(60, 128, 16)
            .Items.Add("70", "0.70mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(70, 128, 16)
            .Items.Add("80", "0.80mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(80, 128, 16)
            .Items.Add("90", "0.90mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(90, 128, 16)
            .Items.Add("100", "1.00mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(100, 128, 16)
            .Items.Add("106", "1.06mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(106, 128, 16)
            .Items.Add("120", "1.20mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(120, 128, 16)
            .Items.Add("140", "1.40mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(140, 128, 16)
            .Items.Add("158", "1.58mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(158, 128, 16)
            .Items.Add("200", "2.00mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(200, 128, 16)
            .Items.Add("211", "2.11mm").Appearance.Image = MelviBex.CsAcColor.GetLineWeightBitmap(211, 128, 16)
        End With

    End Sub


End Class
