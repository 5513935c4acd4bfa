Imports System.Drawing.Drawing2D

''' <summary>
''' Preview dimension of the fitting dialogs: measures Length from Origin along Angle (degrees,
''' screen axes: 0 = right, 90 = down), with its dimension line Offset away on the side turned a
''' quarter clockwise from the direction, extension lines running Overshoot past it, and an arrow
''' or a dot at each end. Mtx (or Nothing) moves the whole dimension afterwards.
''' </summary>
Public Class CsCote
    Private ReadOnly m_Length, m_ArrowSize, m_Offset, m_Overshoot As Single
    Private ReadOnly m_Origin As PointF
    Private ReadOnly m_Angle As Double
    Private ReadOnly m_Mtx As Matrix

    Public Property Fl1Style As FlStyle = FlStyle.Arrow
    Public Property Fl2Style As FlStyle = FlStyle.Arrow
    Public Property DotSize As Single = 4

    Public Sub New(ByVal Length As Single, ByVal ArrowSize As Single, ByVal Offset As Single, ByVal Overshoot As Single,
                   ByVal Origin As PointF, ByVal Angle As Double, ByVal Mtx As Matrix)
        m_Length = Length : m_ArrowSize = ArrowSize : m_Offset = Offset : m_Overshoot = Overshoot
        m_Origin = Origin : m_Angle = Angle : m_Mtx = Mtx
    End Sub

    Private ReadOnly Property Dir As PointF
        Get
            Dim a As Double = m_Angle * Math.PI / 180
            Return New PointF(CSng(Math.Cos(a)), CSng(Math.Sin(a)))
        End Get
    End Property

    ''' <summary>Point at Along on the measured direction and Across on the dimension side (before Mtx).</summary>
    Private Function At(ByVal Along As Single, ByVal Across As Single) As PointF
        Dim d As PointF = Dir
        Return New PointF(m_Origin.X + d.X * Along - d.Y * Across, m_Origin.Y + d.Y * Along + d.X * Across)
    End Function

    Private Function Moved(ByVal Pt As PointF) As PointF
        If m_Mtx Is Nothing Then Return Pt
        Dim Pts() As PointF = {Pt}
        m_Mtx.TransformPoints(Pts)
        Return Pts(0)
    End Function

    ''' <summary>Extension lines and dimension line.</summary>
    Public Function SetCote() As GraphicsPath
        Dim Path As New GraphicsPath
        Path.AddLine(At(0, 0), At(0, m_Offset + m_Overshoot))
        Path.StartFigure()
        Path.AddLine(At(m_Length, 0), At(m_Length, m_Offset + m_Overshoot))
        Path.StartFigure()
        Path.AddLine(At(0, m_Offset), At(m_Length, m_Offset))
        If m_Mtx IsNot Nothing Then Path.Transform(m_Mtx)
        Return Path
    End Function

    ''' <summary>Ends of the dimension line.</summary>
    Public ReadOnly Property PtFl1 As PointF
        Get
            Return Moved(At(0, m_Offset))
        End Get
    End Property
    Public ReadOnly Property PtFl2 As PointF
        Get
            Return Moved(At(m_Length, m_Offset))
        End Get
    End Property

    ''' <summary>Middle of the dimension line, where the value's label goes.</summary>
    Public ReadOnly Property MiddleLcote As PointF
        Get
            Return Moved(At(m_Length / 2, m_Offset))
        End Get
    End Property

    Public ReadOnly Property GraphicsPath_Fl1 As GraphicsPath
        Get
            Return EndMark(Fl1Style, 0, Math.Sign(m_Length))
        End Get
    End Property
    Public ReadOnly Property GraphicsPath_Fl2 As GraphicsPath
        Get
            Return EndMark(Fl2Style, m_Length, -Math.Sign(m_Length))
        End Get
    End Property

    ''' <summary>Arrow with its tip on the end (its body towards Inward) or dot centred on it.</summary>
    Private Function EndMark(ByVal Style As FlStyle, ByVal Along As Single, ByVal Inward As Integer) As GraphicsPath
        Dim Path As New GraphicsPath
        Select Case Style
            Case FlStyle.Arrow
                Path.AddPolygon(New PointF() {At(Along, m_Offset), At(Along + Inward * m_ArrowSize, m_Offset - m_ArrowSize / 4),
                                              At(Along + Inward * m_ArrowSize, m_Offset + m_ArrowSize / 4)})
            Case FlStyle.Dot
                Dim c As PointF = At(Along, m_Offset)
                Path.AddEllipse(c.X - DotSize / 2, c.Y - DotSize / 2, DotSize, DotSize)
        End Select
        If m_Mtx IsNot Nothing Then Path.Transform(m_Mtx)
        Return Path
    End Function
End Class

''' <summary>2-D helpers of the fitting previews (screen coordinates).</summary>
Public Class GrFunctions
    Public Shared Function RadToDeg(ByVal Value As Double) As Double
        Return Value * 180 / Math.PI
    End Function

    Public Shared Function GetMiddlePoint(ByVal Pt1 As PointF, ByVal Pt2 As PointF) As PointF
        Return New PointF((Pt1.X + Pt2.X) / 2, (Pt1.Y + Pt2.Y) / 2)
    End Function

    ''' <summary>Point at Distance from Pt along Angle, counter-clockwise as drawn (y grows downwards).</summary>
    Public Shared Function PolarPoint(ByVal Pt As PointF, ByVal Angle As Double, ByVal Distance As Double, ByVal AngleInRadians As Boolean) As PointF
        Dim a As Double = If(AngleInRadians, Angle, Angle * Math.PI / 180)
        Return New PointF(CSng(Pt.X + Distance * Math.Cos(a)), CSng(Pt.Y - Distance * Math.Sin(a)))
    End Function

    ''' <summary>Centre mark: a cross of half-width Size with a circle of radius Radius, turned by Angle degrees.</summary>
    Public Shared Function SetMarque(ByVal Size As Single, ByVal Pt As PointF, ByVal Radius As Single, ByVal Angle As Single) As GraphicsPath
        Dim Path As New GraphicsPath
        Path.AddLine(Pt.X - Size, Pt.Y, Pt.X + Size, Pt.Y)
        Path.StartFigure()
        Path.AddLine(Pt.X, Pt.Y - Size, Pt.X, Pt.Y + Size)
        Path.AddEllipse(Pt.X - Radius, Pt.Y - Radius, 2 * Radius, 2 * Radius)
        Dim Mtx As New Matrix
        Mtx.RotateAt(Angle, Pt)
        Path.Transform(Mtx)
        Return Path
    End Function

    ''' <summary>Closed arrow head with its tip on Pt and its body along Angle degrees (screen axes).</summary>
    Public Shared Function SetArrow(ByVal Size As Single, ByVal Pt As PointF, ByVal Angle As Single) As GraphicsPath
        Dim Path As New GraphicsPath
        Path.AddPolygon(New PointF() {Pt, New PointF(Pt.X + Size, Pt.Y - Size / 4), New PointF(Pt.X + Size, Pt.Y + Size / 4)})
        Dim Mtx As New Matrix
        Mtx.RotateAt(Angle, Pt)
        Path.Transform(Mtx)
        Return Path
    End Function
End Class
