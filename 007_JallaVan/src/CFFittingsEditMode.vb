' Written for the build: the tools plug-in (033 CsAcSymParametric.vb L166/462/726/965) opens the
' four fitting dialogs with New CFxxx(EDITMODE), EDITMODE being False for the RT and DE licence types. Worked
' out from that caller: without edit mode the table of standard dimensions is shown but cannot be changed
' (its navigator with add/delete/save and the "save dimensions" button are off).

Partial Class CFCoude
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal EditMode As Boolean)
        Me.New()
        BindingNavigator.Enabled = EditMode
        BtnSaveCotes.Enabled = EditMode
    End Sub
End Class

Partial Public Class CFEmbranchement
    Public Sub New(ByVal EditMode As Boolean)
        Me.New()
        BindingNavigator.Enabled = EditMode
        BtnSaveCotes.Enabled = EditMode
    End Sub
End Class

Partial Public Class CFDEmbranchement
    Public Sub New(ByVal EditMode As Boolean)
        Me.New()
        BindingNavigator.Enabled = EditMode
        BtnSaveCotes.Enabled = EditMode
    End Sub
End Class

Partial Public Class CFReduction
    Public Sub New(ByVal EditMode As Boolean)
        Me.New()
        BindingNavigator.Enabled = EditMode
        BtnSaveCotes.Enabled = EditMode
    End Sub
End Class
