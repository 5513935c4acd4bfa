' Wraps a raw window handle as an IWin32Window so WinForms calls that expect an owner window can
' accept a handle obtained elsewhere.
Imports System.Windows.Forms

Public Class WindowWrapper
    Implements IWin32Window
    Private ReadOnly _hwnd As IntPtr

    Public Sub New(ByVal handle As IntPtr)
        Me._hwnd = handle
    End Sub

    Public ReadOnly Property Handle() As IntPtr _
      Implements IWin32Window.Handle
        Get
            Return Me._hwnd
        End Get
    End Property

End Class
