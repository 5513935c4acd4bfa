' Base class for tooltips that depend on which UI element of an Infragistics control is under the
' mouse. The constructor hooks MouseMove and MouseLeave. On each move the control is hit-tested,
' and the derived PrepareToolTip fills the control's UltraToolTipInfo for the innermost element it
' recognises; if none is recognised, the tip is hidden and disabled. lastToolTipElement remembers
' which element produced the current tip. Dispose removes the handlers.
Imports System.Windows.Forms
Imports System.Drawing
Imports Infragistics.Win.UltraWinToolTip
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinEditors

Public MustInherit Class ToolTipGridBase
    Implements IDisposable

    Private mvarControl As Infragistics.Win.UltraControlBase = Nothing
    Private mvarToolTipManager As UltraToolTipManager = Nothing

    Public Sub New(ByVal Control As Infragistics.Win.UltraControlBase, _
                   ByVal ToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager)
        If Control Is Nothing Then
            Throw New ArgumentNullException("Control")
        End If

        If ToolTipManager Is Nothing Then
            Throw New ArgumentNullException("ToolTipManager")
        End If

        mvarControl = Control
        mvarToolTipManager = ToolTipManager
        ' HookControlEvents is overridable and is called here, so an override runs before the
        ' derived constructor's own body.
        HookControlEvents()
    End Sub
    Protected MustOverride Function PrepareToolTip(ByVal element As UIElement, ByVal toolTipInfo As UltraToolTipInfo) As Boolean
    Protected Overridable Sub HookControlEvents()
        AddHandler DirectCast(mvarControl, System.Windows.Forms.Control).MouseMove, AddressOf control_MouseMove
        AddHandler DirectCast(mvarControl, System.Windows.Forms.Control).MouseLeave, AddressOf control_MouseLeave
    End Sub
    Protected Overridable Sub UnHookControlEvents()
        RemoveHandler DirectCast(mvarControl, System.Windows.Forms.Control).MouseMove, AddressOf control_MouseMove
        RemoveHandler DirectCast(mvarControl, System.Windows.Forms.Control).MouseLeave, AddressOf control_MouseLeave
    End Sub

    Protected ReadOnly Property Control() As Infragistics.Win.UltraControlBase
        Get
            Return mvarControl
        End Get
    End Property

    Private ReadOnly Property ToolTipInfo() As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
        Get
            ' Fetched from the manager on every access rather than being cached.
            Return mvarToolTipManager.GetUltraToolTip(DirectCast(mvarControl, System.Windows.Forms.Control))
        End Get
    End Property

    Private lastToolTipElement As UIElement = Nothing

    Private Sub control_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim mainElement As UIElement = DirectCast(mvarControl, IUltraControlElement).MainUIElement
        Dim prepared As Boolean = False

        Dim element As UIElement = mainElement.ElementFromPoint(New System.Drawing.Point(e.X, e.Y))
        Dim tipInfo As UltraToolTipInfo = ToolTipInfo

        ' Walks from the hit element up through its parents. Reaching the element that produced
        ' the current tip returns at once. So moving within that element, or over a child that no
        ' handler recognises, keeps the tip showing without preparing it again.
        While element IsNot Nothing AndAlso Not prepared
            If element Is lastToolTipElement Then
                Return
            End If

            prepared = PrepareToolTip(element, tipInfo)
            If Not prepared Then
                element = element.Parent
            End If
        End While

        If prepared Then
            ' A tip for a different element is hidden first, so the newly prepared text replaces
            ' the old one.
            If Not element Is lastToolTipElement Then
                mvarToolTipManager.HideToolTip()
            End If
            tipInfo.Enabled = DefaultableBoolean.True
        Else
            mvarToolTipManager.HideToolTip()
            tipInfo.Enabled = DefaultableBoolean.False
        End If

        ' When nothing matched, the loop ended with element set to Nothing, so the next move is
        ' always prepared again.
        lastToolTipElement = element
    End Sub

    Private Sub control_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tipInfo As UltraToolTipInfo = ToolTipInfo

        mvarToolTipManager.HideToolTip()
        tipInfo.Enabled = DefaultableBoolean.False
        lastToolTipElement = Nothing
    End Sub

    Private Sub IDisposable_Dispose() Implements IDisposable.Dispose
        UnHookControlEvents()
    End Sub
End Class
