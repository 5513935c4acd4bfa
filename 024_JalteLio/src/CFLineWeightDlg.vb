' Shows a dialog that lists line weights with a preview image for each and reports the one chosen
' as an integer. When the form is shown, the list is rebuilt and its first entry is selected. Each
' selection change parses the selected item's key into m_LineWeight, and the LineWeigth property
' exposes that field. The keys are the integers themselves, written as strings, so the list and
' the property stay in step only while every key parses with CInt.
Option Explicit On

Imports MelviBex
Imports MelviBex.mCommonUtils
Imports MelviBex.CsAcColor

Imports System.Runtime.InteropServices.Marshal

Public Class CFLineWeightDlg
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Starts at -3, the same value as the key of the "Defaut" entry, so a caller reading
    ''' LineWeigth without any selection change gets the default entry's value.
    ''' </summary>
    Private m_LineWeight As Integer = -3
    Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub
    Private Sub CFLineWeightDlg_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clearing first makes the list hold exactly the entries added by InitLineWeigth, so
        ' Items(0) below is always the "Defaut" entry.
        Me.LwLineWeigth.Items.Clear()
        InitLineWeigth()
        ' Whatever was assigned through LineWeigth before showing, the list visually starts on the
        ' "Defaut" entry.
        Me.LwLineWeigth.SelectedItems.Add(Me.LwLineWeigth.Items(0))
    End Sub
    Private Sub LwLineWeigth_ItemSelectionChanged(sender As Object, e As Infragistics.Win.UltraWinListView.ItemSelectionChangedEventArgs) Handles LwLineWeigth.ItemSelectionChanged
        ' Only the first selected item counts; when the selection becomes empty the previous value
        ' is kept rather than reset.
        If e.SelectedItems.Count > 0 Then
            ' Keys were built with CStr, so "25" comes back as 25 here; a non-numeric key would
            ' make CInt throw.
            Me.m_LineWeight = CInt(e.SelectedItems(0).Key)
        End If
    End Sub
    ''' <summary>
    ''' The setter only changes the stored value and does not move the selection in the list.
    ''' </summary>
    Public Property LineWeigth() As Integer
        Get
            Return Me.m_LineWeight
        End Get
        Set(ByVal Value As Integer)
            Me.m_LineWeight = Value
        End Set
    End Property
    ''' <summary>
    ''' Each key is the weight in hundredths of a millimetre and each text is the same value in mm,
    ''' e.g. key "53" with text "0.53mm"; every preview image is requested with the same 128 and 16
    ''' arguments, and entries appear in ascending order after "Defaut".
    ''' </summary>
    Private Sub InitLineWeigth()
        With Me.LwLineWeigth
            .Items.Add(CStr(-3), "Defaut").Appearance.Image = GetLineWeightBitmap(-3, 128, 16)
            .Items.Add(CStr(0), "0.00mm").Appearance.Image = GetLineWeightBitmap(0, 128, 16)
            .Items.Add(CStr(5), "0.05mm").Appearance.Image = GetLineWeightBitmap(5, 128, 16)
            .Items.Add(CStr(9), "0.09mm").Appearance.Image = GetLineWeightBitmap(9, 128, 16)
            .Items.Add(CStr(13), "0.13mm").Appearance.Image = GetLineWeightBitmap(13, 128, 16)
            .Items.Add(CStr(15), "0.15mm").Appearance.Image = GetLineWeightBitmap(15, 128, 16)
            .Items.Add(CStr(18), "0.18mm").Appearance.Image = GetLineWeightBitmap(18, 128, 16)
            .Items.Add(CStr(20), "0.20mm").Appearance.Image = GetLineWeightBitmap(20, 128, 16)
            .Items.Add(CStr(25), "0.25mm").Appearance.Image = GetLineWeightBitmap(25, 128, 16)
            .Items.Add(CStr(30), "0.30mm").Appearance.Image = GetLineWeightBitmap(30, 128, 16)
            .Items.Add(CStr(35), "0.35mm").Appearance.Image = GetLineWeightBitmap(35, 128, 16)
            .Items.Add(CStr(40), "0.40mm").Appearance.Image = GetLineWeightBitmap(40, 128, 16)
            .Items.Add(CStr(50), "0.50mm").Appearance.Image = GetLineWeightBitmap(50, 128, 16)
            .Items.Add(CStr(53), "0.53mm").Appearance.Image = GetLineWeightBitmap(53, 128, 16)
            .Items.Add(CStr(60), "0.60mm").Appearance.Image = GetLineWeightBitmap(60, 128, 16)
            .Items.Add(CStr(70), "0.70mm").Appearance.Image = GetLineWeightBitmap(70, 128, 16)
            .Items.Add(CStr(80), "0.80mm").Appearance.Image = GetLineWeightBitmap(80, 128, 16)
            .Items.Add(CStr(90), "0.90mm").Appearance.Image = GetLineWeightBitmap(90, 128, 16)
            .Items.Add(CStr(100), "1.00mm").Appearance.Image = GetLineWeightBitmap(100, 128, 16)
            .Items.Add(CStr(106), "1.06mm").Appearance.Image = GetLineWeightBitmap(106, 128, 16)
            .Items.Add(CStr(120), "1.20mm").Appearance.Image = GetLineWeightBitmap(120, 128, 16)
            .Items.Add(CStr(140), "1.40mm").Appearance.Image = GetLineWeightBitmap(140, 128, 16)
            .Items.Add(CStr(158), "1.58mm").Appearance.Image = GetLineWeightBitmap(158, 128, 16)
            .Items.Add(CStr(200), "2.00mm").Appearance.Image = GetLineWeightBitmap(200, 128, 16)
            .Items.Add(CStr(211), "2.11mm").Appearance.Image = GetLineWeightBitmap(211, 128, 16)
        End With
    End Sub
End Class
