' Handles the keyboard and mouse input of an ACI colour picker form, keeping the chosen index in
' IndexColor and showing it in the ChpColor text box and the Color swatch. The chosen index can
' come from three places: a click on a numbered swatch label, the ByLayer/ByBlock buttons, or text
' typed into ChpColor and checked through ControlColor and SetColor on Enter or on validation.
' BtnOk copies IndexColor into m_ACIColor, and BtnAnnuler writes 0 there. Option Compare Text
' makes the string comparisons below case-insensitive.
Option Compare Text

Imports System.ComponentModel

Partial Public Class CFAciColor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The message numbers are kept as decimal strings because ProcessKeyPreview compares them with
    ''' m.Msg.ToString rather than with the integer.
    ''' </summary>
    Const WM_KEYDOWN As String = "256"
    Const WM_CHAR As String = "258"

    ''' <summary>
    ''' Check if string value is a Numeric value
    ''' </summary>
    ''' <param name="StrValue">string to test as integer</param>
    '''<remarks>
    'Project       : GarriVia
    'File/Module   : CFAcolor
    'Function/Sub  : IsNum
    'Version       : 23r1
    'Aim           : Check if string value is a Numeric value
    'Modifications :
    'Date         Version   Who Comments
    '19/06/2024          Creation
    '</remarks>

    Private Function IsNum(ByVal StrValue As String) As Boolean
        'This routine checks is string value is a valid number.
        Try
            ' Only the success of the conversion matters. For example, "300" and " 12 " give True,
            ' while "40000" (beyond Int16) and "1.5" throw and give False.
            Convert.ToInt16(StrValue)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    '''<remarks>
    'Project       : GarriVia
    'File/Module   : CFAcolor
    'Function/Sub  : ProcessKeyPreview
    'Aim           : Intercept keys pressed for Text Box of current color selected
    'Version       : 23r1
    'Modifications :
    'Date         Version   Who Comments
    '19/06/2024          Creation
    '</remarks>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        ' ChpColor is the only control whose keys get special handling. Every other control goes
        ' straight to the base processing. WParam holds a virtual key code for WM_KEYDOWN and a
        ' character code for WM_CHAR, so each case below also checks the message number.
        If (Me.ActiveControl.Name = "ChpColor") Then
            Select Case m.WParam.ToInt32()
                Case Keys.F2
                    ' F2 clears the colour text on key down only, and returning True keeps the key
                    ' from going further. Any other message carrying the same WParam value goes to
                    ' the base class.
                    If m.Msg.ToString = WM_KEYDOWN Then
                        Me.ActiveControl.Text = ""
                        ProcessKeyPreview = True
                    Else
                        ProcessKeyPreview = MyBase.ProcessKeyEventArgs(m)

                    End If

                ' Enter reaches this case as both WM_KEYDOWN and WM_CHAR, each with value 13.
                ' Acting only on WM_CHAR means validation runs once per press.
                Case Keys.Enter
                    If (m.Msg.ToString) = WM_CHAR Then
                        Select Case (m.WParam.ToInt32())
                            Case Keys.Enter
                                ' A valid entry is applied through SetColor. An invalid one clears
                                ' the text and resets the swatch to the system Control colour.
                                ' IndexColor is left unchanged here.
                                If ControlColor() Then
                                    SetColor()
                                Else
                                    'Message d erreur si couleur
                                    MessageBox.Show("Nom ou valeur de couleur incorrect", "Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Me.ActiveControl.Text = ""
                                    ' Drawing.Color is fully qualified because the form's own
                                    ' member named Color hides the System.Drawing.Color type
                                    ' inside this class.
                                    Color.BackColor = Drawing.Color.FromName("Control")
                                End If

                        End Select
                        ' The Enter character is consumed whether the entry was valid or not, so
                        ' the text box never receives it.
                        ProcessKeyPreview = True
                    Else
                        ProcessKeyPreview = MyBase.ProcessKeyEventArgs(m)
                    End If
                Case Keys.Escape
                    ' Only the Escape character is swallowed, so it is not delivered to the text
                    ' box. The key-down message still goes through base processing.
                    If (m.Msg.ToString = WM_CHAR) Then
                        'Return true.
                        ProcessKeyPreview = True
                    Else
                        ProcessKeyPreview = MyBase.ProcessKeyEventArgs(m)
                    End If
                Case Else
                    'call continue process here
                    ProcessKeyPreview = MyBase.ProcessKeyEventArgs(m)
            End Select
        Else
            ProcessKeyPreview = MyBase.ProcessKeyEventArgs(m)
        End If

    End Function

    '''<remarks>
    'Project       : GarriVia
    'File/Module   : CFAcolor
    'Function/Sub  : ChpColor_Validating
    'Aim           : Validate Text box of current color selected
    'Version       : 23r1
    'Modifications :
    'Date         Version   Who Comments
    '19/06/2024          Creation
    '</remarks>

    Private Sub ChpColor_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ChpColor.Validating
        'Color or name is invalid
        If ControlColor() Then
            ' The same ControlColor/SetColor pair as the Enter path runs here when ChpColor loses
            ' focus, so text typed without pressing Enter is still checked.
            SetColor()
        Else
            'Message d erreur si couleur
            e.Cancel = True
            ' e.Cancel was set just above, which keeps focus in ChpColor until the text is valid
            ' or cleared.
            MessageBox.Show("InvalidColor", "Color Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike the Enter path, this path also resets IndexColor to 0, so a rejected entry
            ' leaves the same value that BtnByBlock stores.
            IndexColor = 0
            ChpColor.Text = ""
            Color.BackColor = Drawing.Color.FromName("Control")
        End If
    End Sub

    '''<remarks>
    'Project       : GarriVia
    'File/Module   : CFAcolor
    'Function/Sub  : Color_Click 
    'Aim           : Event routine for click on any color square
    'Version       : 23r1
    'Modifications :
    'Date         Version   Who Comments
    '19/06/2024          Creation
    '</remarks>
    Private Sub Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    Color9.Click, Color8.Click, Color7.Click, Color6.Click, Color5.Click, Color4.Click, Color3.Click, Color255.Click, _
    Color254.Click, Color253.Click, Color252.Click, Color251.Click, Color250.Click, Color249.Click, Color248.Click, _
    Color247.Click, Color246.Click, Color245.Click, Color244.Click, Color243.Click, Color242.Click, Color241.Click, _
    Color240.Click, Color239.Click, Color238.Click, Color237.Click, Color236.Click, Color235.Click, Color234.Click, _
    Color233.Click, Color232.Click, Color231.Click, Color230.Click, Color229.Click, Color228.Click, Color227.Click, _
    Color226.Click, Color225.Click, Color224.Click, Color223.Click, Color222.Click, Color221.Click, Color220.Click, _
    Color219.Click, Color218.Click, Color217.Click, Color216.Click, Color215.Click, Color214.Click, Color213.Click, _
    Color212.Click, Color211.Click, Color210.Click, Color209.Click, Color208.Click, Color207.Click, Color206.Click, _
    Color205.Click, Color204.Click, Color203.Click, Color202.Click, Color201.Click, Color200.Click, Color199.Click, _
    Color198.Click, Color197.Click, Color196.Click, Color195.Click, Color194.Click, Color193.Click, Color192.Click, _
    Color191.Click, Color190.Click, Color189.Click, Color188.Click, Color187.Click, Color186.Click, Color185.Click, _
    Color184.Click, Color183.Click, Color182.Click, Color181.Click, Color180.Click, Color179.Click, Color178.Click, _
    Color177.Click, Color176.Click, Color175.Click, Color174.Click, Color173.Click, Color172.Click, Color171.Click, _
    Color170.Click, Color169.Click, Color168.Click, Color167.Click, Color166.Click, Color165.Click, Color164.Click, _
    Color163.Click, Color162.Click, Color161.Click, Color160.Click, Color159.Click, Color158.Click, Color157.Click, _
    Color156.Click, Color155.Click, Color154.Click, Color153.Click, Color152.Click, Color151.Click, Color150.Click, _
    Color149.Click, Color148.Click, Color147.Click, Color146.Click, Color145.Click, Color144.Click, Color143.Click, _
    Color142.Click, Color141.Click, Color140.Click, Color139.Click, Color138.Click, Color137.Click, Color136.Click, _
    Color135.Click, Color134.Click, Color133.Click, Color132.Click, Color131.Click, Color130.Click, Color129.Click, _
    Color128.Click, Color127.Click, Color126.Click, Color125.Click, Color124.Click, Color123.Click, Color122.Click, _
    Color121.Click, Color120.Click, Color119.Click, Color118.Click, Color117.Click, Color116.Click, Color115.Click, _
    Color114.Click, Color113.Click, Color112.Click, Color111.Click, Color110.Click, Color109.Click, Color108.Click, _
    Color107.Click, Color106.Click, Color105.Click, Color104.Click, Color103.Click, Color102.Click, Color101.Click, _
    Color100.Click, Color99.Click, Color98.Click, Color97.Click, Color96.Click, Color95.Click, Color94.Click, _
    Color93.Click, Color92.Click, Color91.Click, Color90.Click, Color89.Click, Color88.Click, Color87.Click, _
    Color86.Click, Color85.Click, Color84.Click, Color83.Click, Color82.Click, Color81.Click, Color80.Click, _
    Color79.Click, Color78.Click, Color77.Click, Color76.Click, Color75.Click, Color74.Click, Color73.Click, _
    Color72.Click, Color71.Click, Color70.Click, Color69.Click, Color68.Click, Color67.Click, Color66.Click, _
    Color65.Click, Color64.Click, Color63.Click, Color62.Click, Color61.Click, Color60.Click, Color59.Click, _
    Color58.Click, Color57.Click, Color56.Click, Color55.Click, Color54.Click, Color53.Click, Color52.Click, _
    Color51.Click, Color50.Click, Color49.Click, Color48.Click, Color47.Click, Color46.Click, Color45.Click, _
    Color44.Click, Color43.Click, Color42.Click, Color41.Click, Color40.Click, Color39.Click, Color38.Click, _
    Color37.Click, Color36.Click, Color35.Click, Color34.Click, Color33.Click, Color32.Click, Color31.Click, _
    Color30.Click, Color29.Click, Color28.Click, Color27.Click, Color26.Click, Color25.Click, Color24.Click, _
    Color23.Click, Color22.Click, Color21.Click, Color20.Click, Color2.Click, Color19.Click, Color18.Click, _
    Color17.Click, Color16.Click, Color15.Click, Color14.Click, Color13.Click, Color12.Click, Color11.Click, _
    Color10.Click, Color1.Click

        ' Each swatch label carries its index in its name. For example, "Color42" becomes "42", so
        ' IndexColor is 42.
        Dim lbl As Label = CType(sender, Label)
        IndexColor = CInt(lbl.Name.Replace("Color", ""))
        ChpColor.Text = IndexColor.ToString()
        Dim nR As Integer, nG As Integer, nB As Integer
        ' nR, nG and nB start at 0 and are handed to GetACIColor, and the values it leaves in them
        ' become the swatch colour. FromArgb throws if any of them falls outside 0 to 255.
        GetACIColor(IndexColor, nR, nG, nB)
        Color.BackColor = Drawing.Color.FromArgb(nR, nG, nB)
    End Sub

    Private Sub BtnByLayer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnByLayer.Click
        ' ByLayer uses index 256, one above the highest numbered swatch. The swatch shows the
        ' neutral Control colour because this index has no RGB of its own.
        ChpColor.Text = "DUCALQUE"
        IndexColor = 256
        Color.BackColor = Drawing.Color.FromName("Control")
    End Sub

    Private Sub BtnByBlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnByBlock.Click
        ' ByBlock uses index 0, the same value the Validating failure path and BtnAnnuler produce.
        ChpColor.Text = "DUBLOC"
        IndexColor = 0
        Color.BackColor = Drawing.Color.FromName("Control")
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Only OK commits the pending IndexColor into m_ACIColor. Swatch clicks, the buttons and
        ' the text box change IndexColor alone.
        m_ACIColor = IndexColor
    End Sub

    Private Sub BtnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAnnuler.Click
        ' Cancelling stores 0 instead of the pending index, so the result matches a ByBlock
        ' choice.
        m_ACIColor = 0
    End Sub
End Class
