' Shows a command string in a dialog, where the string is built from a caller-supplied base
' command and a suffix picked by the chosen norm type, and copies it to the clipboard from a
' button or an editor button. The caller sets Commande and IsXref before the form appears. On
' Shown the type is reloaded from the registry, which overrides any value set earlier, and
' SetCommand fills the text box. Each later option change rebuilds the text the same way.
Option Compare Text
Option Strict On
Option Explicit On 

Imports System.Windows.Forms

Imports MelviBex.CsRegistre


Public Class CFCadNormDlgCmd

#Region "Attributes and Properties"
    Private ToolTip As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
    Private m_Command As String
    Private m_IsXref As Boolean

    Private m_TypeCadNorm As MelviBex.TypeCadNorm

#End Region
#Region "Constructors"
    Public Sub New()
        m_Command = String.Empty
        m_TypeCadNorm = MelviBex.TypeCadNorm.StandardCldr
        ' This call is required by the Windows Forms designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CFAcCadNormDlgCmd_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The enum is read from the current user's registry and cast directly, so the stored
        ' number must match a TypeCadNorm value.
        m_TypeCadNorm = CType(GetRegDWORD(MelviBex.RegRootKey.HkeyCurrentUser, "SSCADNORM", "TypeCadNorm", 1, False), MelviBex.TypeCadNorm)
        ' Option indexes are zero-based and enum values start at 1, so value 1 checks the first
        ' option.
        OptTypeCadNorm.CheckedIndex = CInt(m_TypeCadNorm - 1)
        SetCommand()
    End Sub
    ''' <summary>
    ''' Builds the shown text from m_Command. For example, with "ABC" and no xref, StandardCldr
    ''' gives "ABCS;" and CadNorm gives "ABCC;". With an xref the bare command is shown. Any other
    ''' type leaves the text unchanged.
    ''' </summary>
    Private Sub SetCommand()
        Select Case TypeCadNorm
            Case MelviBex.TypeCadNorm.StandardCldr
                If m_IsXref Then
                    ChpCommand.Text = m_Command
                Else
                    ChpCommand.Text = m_Command & "S" & ";"
                End If
            Case MelviBex.TypeCadNorm.CadNorm
                If m_IsXref Then
                    ChpCommand.Text = m_Command
                Else
                    ChpCommand.Text = m_Command & "C" & ";"
                End If
        End Select

    End Sub

    Public Property IsXref() As Boolean
        Get
            IsXref = m_IsXref
        End Get
        Set(ByVal value As Boolean)
            m_IsXref = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the built text, not the stored base command. Setting it does not refresh
    ''' the display until SetCommand runs.
    ''' </summary>
    Public Property Commande() As String
        Get
            Return ChpCommand.Text
        End Get
        Set(ByVal Value As String)
            m_Command = Value
        End Set
    End Property
    Public Property TypeCadNorm() As MelviBex.TypeCadNorm

        Get
            TypeCadNorm = CType(m_TypeCadNorm, MelviBex.TypeCadNorm)
        End Get
        Set(ByVal value As MelviBex.TypeCadNorm)
            m_TypeCadNorm = CType(value, MelviBex.TypeCadNorm)
            ' Keeps the option set in step with the field, using the same value minus one mapping.
            OptTypeCadNorm.CheckedIndex = CInt(m_TypeCadNorm - 1)
        End Set
    End Property

    Private Sub BtnCopier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopier.Click
        ' Skips the copy when there is no text. Under Option Compare Text, this is a
        ' case-insensitive comparison with the empty string.
        If ChpCommand.Text <> String.Empty Then Clipboard.SetText(ChpCommand.Text)
    End Sub
    ''' <summary>
    ''' Disposes any tooltip still open so that hovering again never stacks tooltips.
    ''' </summary>
    Private Sub CloseToolTip()

        If Not ToolTip Is Nothing Then
            ToolTip.Dispose()
            ToolTip = Nothing

            ToolTipManager.HideToolTip()
        End If
    End Sub

    Private Sub ChpCommand_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpCommand.MouseHover
        Dim Ombres As Infragistics.Win.UIElement
        Dim ButtonUIElement As Infragistics.Win.UltraWinEditors.EditorButtonUIElement

        Ombres = ChpCommand.UIElement.LastElementEntered
        ButtonUIElement = TryCast(Ombres, Infragistics.Win.UltraWinEditors.EditorButtonUIElement)
        If Not ButtonUIElement Is Nothing Then
            ' Only the editor button keyed "Copy" gets a tooltip. The key match ignores case
            ' because of Option Compare Text.
            If ButtonUIElement.Button.Key = "Copy" Then
                CloseToolTip()
                Dim thisButton As Infragistics.Win.UltraWinEditors.EditorButton
                thisButton = DirectCast(ButtonUIElement.GetContext(GetType(Infragistics.Win.UltraWinEditors.EditorButton)), Infragistics.Win.UltraWinEditors.EditorButton)
                ToolTip = ToolTipManager.GetUltraToolTip(ChpCommand)
                ToolTip.ToolTipText = "Copy la commande dans le presse-papier"
                ' Places the tooltip at the button's top-left corner, converted to screen
                ' coordinates.
                ToolTipManager.ShowToolTip(ChpCommand, ChpCommand.PointToScreen(ButtonUIElement.Rect.Location))
            End If
        End If
    End Sub

    Private Sub ChpCommand_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpCommand.MouseLeave
        CloseToolTip()
    End Sub

    Private Sub ChpCommand_EditorButtonClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpCommand.EditorButtonClick
        If ChpCommand.Text <> String.Empty Then Clipboard.SetText(ChpCommand.Text)
    End Sub

    Private Sub OptTypeCadNorm_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTypeCadNorm.ValueChanged
        ' Reverses the index mapping, so index 0 becomes enum value 1, then rebuilds the command.
        m_TypeCadNorm = CType(OptTypeCadNorm.CheckedIndex + 1, MelviBex.TypeCadNorm)
        SetCommand()
    End Sub
End Class
