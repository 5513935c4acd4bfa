' Declares the state of a designer-generated Windows Forms class: four color labels, Windows
' message numbers, a selected color value, two enabled flags, and a color table with a current
' index.
Option Strict Off
Option Explicit On

Imports System.Resources
Imports System.Runtime.InteropServices

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CFAciColor
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers attach to these labels through Handles clauses.
    ''' </summary>
    Friend WithEvents Color253 As System.Windows.Forms.Label
    Friend WithEvents Color252 As System.Windows.Forms.Label
    Friend WithEvents Color251 As System.Windows.Forms.Label
    Friend WithEvents Color250 As System.Windows.Forms.Label

    ''' <summary>
    ''' These constants are Strings, so any numeric use depends on the implicit conversion that
    ''' Option Strict Off allows.
    ''' </summary>
    Private Const WM_KEYDOWN As String = "256"
    Private Const WM_CHAR As String = "258"
    Private Const WM_KEYUP As String = "257"
    Private Const WM_SYSKEYDOWN As String = "260"
    Private Const WM_SYSKEYUP As String = "261"

    Private m_ACIColor As Integer
    Private m_BtnDuCalqueEnabled As Boolean
    Private m_BtnDuBlocEnabled As Boolean

    ''' <summary>
    ''' ArrayColor holds the 256 entries that SetACIColor fills, one per ACI index 0 to 255.
    ''' </summary>
    Private ArrayColor(255) As String
    Private IndexColor As Integer

End Class
