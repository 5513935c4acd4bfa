Imports System.Windows.Forms
Imports GaldaNex

''' <summary>025_GaldaNex: the validating text box on a form, typed into as a user does.</summary>
Public Class GaldaNexTests

    <Fact>
    Public Sub TextBox_AmpersandAndParenthesisAreTyped_AndTheFocusStays()
        ' Their character codes equal the Up and Down key codes.
        Using Frm As New Form, Box As New TextBoxPlus With {.EmptyValide = True}, Other As New TextBoxPlus With {.EmptyValide = True, .Top = 40}
            Frm.Controls.AddRange({Box, Other})
            Frm.Show()
            SelrevelTestData.TypeText(Box, "a&(b")
            SelrevelTestData.Pump()
            Assert.Equal("a&(b", Box.Text)
            Assert.True(Box.Focused)
        End Using
    End Sub

    <Theory>
    <InlineData("1.2.3")>
    <InlineData("1a5")>
    Public Sub NumericBox_TypedTextThatDoesNotConvert_IsRefusedOnLeaving(Typed As String)
        Using Frm As New Form, Box As New TextBoxPlus With {.Format = TextBoxPlus.FormatType.FmNumeric, .FormatNumType = TextBoxPlus.NumType.NtDouble}, Other As New TextBoxPlus With {.EmptyValide = True, .Top = 40}
            Box.Value = 2
            Frm.Controls.AddRange({Box, Other})
            Frm.Show()
            SelrevelTestData.TypeText(Box, Typed)
            Other.Select()
            SelrevelTestData.Pump()
            ' Refused: the text held at entry comes back and the focus stays in the box.
            Assert.Equal("2", Box.Text)
            Assert.True(Box.Focused)
        End Using
    End Sub

    <Fact>
    Public Sub NumericBox_TypedNegativeNumber_KeepsItsSign()
        Using Frm As New Form, Box As New TextBoxPlus With {.Format = TextBoxPlus.FormatType.FmNumeric, .FormatNumType = TextBoxPlus.NumType.NtDouble}, Other As New TextBoxPlus With {.EmptyValide = True, .Top = 40}
            Box.Value = 2
            Frm.Controls.AddRange({Box, Other})
            Frm.Show()
            SelrevelTestData.TypeText(Box, "-1.5")
            Other.Select()
            SelrevelTestData.Pump()
            Assert.Equal("-1.5", Box.Text)
            Assert.Equal(-1.5, CDbl(Box.Value))
        End Using
    End Sub

End Class
