' Code-behind for a licence window whose constructor makes a new view model the DataContext, so
' the key fields bind into it. The refresh handler pushes each masked key field's value into the
' view model, the copy handler puts the identifier text on the clipboard, and the paste handler
' fills one key field from clipboard text.
Option Compare Text

Imports System
Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data
Imports Selrevel
Imports System.ComponentModel.Composition
Imports Selrevel.WPF.ButtonControls
Imports Selrevel.WPF.Licence.MVVM

Partial Public Class MainLicence

    Private m_ObjViewModel As ViewModel

    Sub New()
        InitializeComponent()
        m_ObjViewModel = New MVVM.ViewModel
        DataContext = m_ObjViewModel
    End Sub

    Private Sub SetLang(Optional ByVal lang As String = "")

    End Sub

    Private Sub BtnActualise_Click(sender As Object, e As RoutedEventArgs)
        For Each ObjCtrol As FrameworkElement In GroupeKeys.Children
            If TypeOf ObjCtrol Is Infragistics.Controls.Editors.XamMaskedInput Then
                ' Only the Value binding is pushed; a masked input without that binding is
                ' skipped.
                Dim OjbBindingExpression As BindingExpression = ObjCtrol.GetBindingExpression(Infragistics.Controls.Editors.ValueInput.ValueProperty)
                If OjbBindingExpression IsNot Nothing Then
                    OjbBindingExpression.UpdateSource()
                End If
            End If
        Next
    End Sub

    Private Sub BtnCopyIdent_Click(sender As Object, e As RoutedEventArgs)
        Clipboard.Clear()
        Clipboard.SetText(ChpIdent.Text)
    End Sub

    Private Sub PasteKeys_Click(sender As ButtonControls.RoundButton, e As RoutedEventArgs)
        For Each OjCondol As FrameworkElement In GroupeKeys.Children
            If TypeOf OjCondol Is Infragistics.Controls.Editors.XamMaskedInput Then
                Dim ObjInput As Infragistics.Controls.Editors.XamMaskedInput = CType(OjCondol, Infragistics.Controls.Editors.XamMaskedInput)
                If Clipboard.ContainsText Then
                    Dim CbText As String = Clipboard.GetText().Trim()
                    ' Trimmed clipboard text must be exactly 12 characters, otherwise no field
                    ' changes.
                    If String.IsNullOrEmpty(CbText) = False And CbText.Length = 12 Then
                        ' Field is picked by the button name's last character: a button ending in
                        ' 3 fills ChpKey_3; Option Compare Text ignores case.
                        If OjCondol.Name = "ChpKey_" & sender.Name.Last Then
                            ObjInput.Text = CbText
                        End If
                    End If
                End If
            End If
        Next
    End Sub


End Class
