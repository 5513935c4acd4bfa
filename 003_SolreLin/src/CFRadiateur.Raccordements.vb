' Draws a radiator connection diagram and sets up the dimensions grid of the radiator form.
' Clicking one of the picture boxes named Pb plus a number stores that number in m_TypeRacc and
' repaints PictureBox. SetRaccordement reads m_TypeRacc on paint and places a magenta and a blue
' arrow, and for some codes a round marker, around the four corner points it is given. Hover
' handlers highlight the candidate boxes, and the grid handlers configure GridCotes, gate its
' toolbar buttons by row kind and confirm deletions. Option Compare Text makes literal string
' comparisons in this file, such as the column key check, case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinTabControl
Imports GaldaNex
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Drawing2D
Imports TelreNex
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports MelviBex


Partial Public Class CFRadiateur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the two arrows for the current connection code m_TypeRacc, using Ptc as the four
    ''' anchor points of the radiator outline, so Ptc must hold at least four points (indices 0 to
    ''' 3). Each case builds Pth1 (filled magenta) and Pth2 (filled blue) with SetArrow, passing 15,
    ''' an anchor point and an angle of 0, 90, 180 or 270. A code of zero or less draws nothing. A
    ''' positive code with no matching case still fills and disposes the two empty paths created
    ''' below, so nothing visible appears.
    ''' </summary>
    Private Sub SetRaccordement(Ptc() As PointF, e As PaintEventArgs)

        ' Both paths start empty so the FillPath and Dispose calls after the Select are valid for
        ' every code, matched or not.
        Dim Pth1 As GraphicsPath = New GraphicsPath()
        Dim Pth2 As GraphicsPath = New GraphicsPath()
        Dim PtcD As PointF = GetMiddlePoint(Ptc(0), Ptc(1))
        ' PtcF lies between Ptc(2) and Ptc(3), which gives a shared anchor for codes 96, 98, 99
        ' and 129.
        Dim PtcF As PointF = GetMiddlePoint(Ptc(2), Ptc(3))

        ' Within most cases the first arrow sits 5 units beyond one corner and the second 20 units
        ' beyond another, so the two arrows of a pair never share a spot.
        If m_TypeRacc > 0 Then
            Select Case m_TypeRacc
                ' Example for code 12 with Ptc(0) = (100, 50) and Ptc(3) = (200, 80): the magenta
                ' arrow goes at (95, 50) with angle 180 and the blue arrow at (180, 80) with angle
                ' 0.
                Case 12
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X - 5, Ptc(0).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X - 20, Ptc(3).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)

                ' Code 34 mirrors code 12 on the other side, pushing outward from Ptc(1) and
                ' Ptc(2) with the angles swapped.
                Case 34
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X + 5, Ptc(1).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X + 20, Ptc(2).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)

                Case 14
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X - 5, Ptc(0).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X + 20, Ptc(2).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)

                Case 32
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X + 5, Ptc(1).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X - 20, Ptc(3).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)

                Case 24
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X - 5, Ptc(3).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X + 20, Ptc(2).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)

                Case 42
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X + 5, Ptc(2).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X - 20, Ptc(3).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)

                Case 13
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X - 5, Ptc(0).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(1).X + 20, Ptc(1).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)

                Case 31
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X + 5, Ptc(1).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(0).X - 20, Ptc(0).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)

                Case 23
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X - 5, Ptc(3).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(1).X + 20, Ptc(1).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)

                Case 41
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X + 5, Ptc(2).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(0).X - 20, Ptc(0).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)

                ' Codes 16, 38, 68 and 86 move the blue arrow below a corner (Y + 20) and turn it
                ' to 270, so one connection leaves vertically.
                Case 16
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X - 5, Ptc(0).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 38
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X + 5, Ptc(1).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 68
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)


                Case 86
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)


                ' Codes 66 and 88 stack both arrows under the same corner, shifting the blue one
                ' sideways by 10 so the two do not overlap; 69 and 89 shift it by 20 instead.
                Case 66
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 10)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X + 10, Ptc(3).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 88
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 10)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X - 10, Ptc(2).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 69
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X + 20, Ptc(3).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 89
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X - 20, Ptc(2).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 67
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(1).X, Ptc(1).Y - 20)
                    Pth2 = SetArrow(15, Ptc2, 90)

                Case 85
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(0).X, Ptc(0).Y - 20)
                    Pth2 = SetArrow(15, Ptc2, 90)

                ' Codes 57, 58, 75 and 76 put the magenta arrow above a corner (Y - 5) turned to
                ' 270, rather than below it.
                Case 58
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X, Ptc(0).Y - 5)
                    Pth1 = SetArrow(15, Ptc1, 270)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 76
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X, Ptc(1).Y - 5)
                    Pth1 = SetArrow(15, Ptc1, 270)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)

                Case 57
                    Dim Ptc1 As PointF = New PointF(Ptc(0).X, Ptc(0).Y - 5)
                    Pth1 = SetArrow(15, Ptc1, 270)
                    Dim Ptc2 As PointF = New PointF(Ptc(1).X, Ptc(1).Y - 20)
                    Pth2 = SetArrow(15, Ptc2, 90)

                Case 75
                    Dim Ptc1 As PointF = New PointF(Ptc(1).X, Ptc(1).Y - 5)
                    Pth1 = SetArrow(15, Ptc1, 270)
                    Dim Ptc2 As PointF = New PointF(Ptc(0).X, Ptc(0).Y - 20)
                    Pth2 = SetArrow(15, Ptc2, 90)

                ' Codes 96 and 98 place both arrows around PtcF, 5 units either side of it
                ' horizontally and in opposite orders.
                Case 96
                    Dim Ptc1 As PointF = New PointF(PtcF.X + 5, PtcF.Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(PtcF.X - 5, PtcF.Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)


                Case 98
                    Dim Ptc1 As PointF = New PointF(PtcF.X - 5, PtcF.Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(PtcF.X + 5, PtcF.Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)


                ' Code 99 is the only case that draws four arrows. The first pair is filled here
                ' because Pth1 and Pth2 are then overwritten with a second, mirrored pair 20 units
                ' lower; that second pair is filled after the Select.
                Case 99
                    Dim Ptc1 As PointF = New PointF(PtcF.X - 7, PtcF.Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(PtcF.X + 7, PtcF.Y + 20)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    e.Graphics.FillPath(Brushes.Magenta, Pth1)
                    e.Graphics.FillPath(Brushes.Blue, Pth2)

                    Dim Ptc3 As PointF = New PointF(PtcF.X + 7, PtcF.Y + 25)
                    Pth1 = SetArrow(15, Ptc3, 90)
                    Dim Ptc4 As PointF = New PointF(PtcF.X - 7, PtcF.Y + 40)
                    Pth2 = SetArrow(15, Ptc4, 270)
                ' Codes 102 to 108 add a marker 50 units from the chosen corner, beyond the blue
                ' arrow at 40. The marker is two concentric circles with diameters 10 and 6.
                Case 102
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X - 5, Ptc(3).Y)
                    Pth1 = SetArrow(15, Ptc1, 180)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X - 40, Ptc(3).Y)
                    Pth2 = SetArrow(15, Ptc2, 0)
                    Dim Ptc3 As PointF = New PointF(Ptc(3).X - 50, Ptc(3).Y)
                    ' The marker is outlined before the arrows are filled after the Select, so the
                    ' arrows paint over it where they meet.
                    DrawMonoTubePath(e.Graphics, SetMonoTube(Ptc3, 10, 6))

                Case 104
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X + 5, Ptc(2).Y)
                    Pth1 = SetArrow(15, Ptc1, 0)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X + 40, Ptc(2).Y)
                    Pth2 = SetArrow(15, Ptc2, 180)
                    Dim Ptc3 As PointF = New PointF(Ptc(2).X + 50, Ptc(2).Y)
                    DrawMonoTubePath(e.Graphics, SetMonoTube(Ptc3, 10, 6))

                Case 106
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 40)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    Dim Ptc3 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 50)
                    DrawMonoTubePath(e.Graphics, SetMonoTube(Ptc3, 10, 6))

                Case 108
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 40)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    Dim Ptc3 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 50)
                    DrawMonoTubePath(e.Graphics, SetMonoTube(Ptc3, 10, 6))

                ' Codes 126, 128 and 129 use the same 5/40/50 layout but mark the end with a
                ' circle crossed by a horizontal line from SetMonoTube_1.
                Case 126
                    Dim Ptc1 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 40)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    Dim Ptc3 As PointF = New PointF(Ptc(3).X, Ptc(3).Y + 50)
                    DrawMonoTubePath(e.Graphics, SetMonoTube_1(Ptc3, 10))

                Case 128
                    Dim Ptc1 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 40)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    Dim Ptc3 As PointF = New PointF(Ptc(2).X, Ptc(2).Y + 50)
                    DrawMonoTubePath(e.Graphics, SetMonoTube_1(Ptc3, 10))
                Case 129
                    Dim Ptc1 As PointF = New PointF(PtcF.X, PtcF.Y + 5)
                    Pth1 = SetArrow(15, Ptc1, 90)
                    Dim Ptc2 As PointF = New PointF(PtcF.X, PtcF.Y + 40)
                    Pth2 = SetArrow(15, Ptc2, 270)
                    Dim Ptc3 As PointF = New PointF(PtcF.X, PtcF.Y + 50)
                    DrawMonoTubePath(e.Graphics, SetMonoTube_1(Ptc3, 10))

            End Select
            ' The fills and disposals run once for every positive code, matched or not, which is
            ' why each case only assigns Pth1 and Pth2.
            e.Graphics.FillPath(Brushes.Magenta, Pth1)
            e.Graphics.FillPath(Brushes.Blue, Pth2)
            Pth1.Dispose()
            Pth2.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Builds two concentric circles centred on PtCentre, with diameters d1 and d2. Each bounding
    ''' rectangle starts half a diameter up and left of the centre. For example, centre (100, 100)
    ''' with d1 = 10 and d2 = 6 gives rectangles at (95, 95) sized 10 and at (97, 97) sized 6.
    ''' </summary>
    Private Function SetMonoTube(PtCentre As PointF, d1 As Single, d2 As Single) As GraphicsPath
        Dim Pth As GraphicsPath = New GraphicsPath()

        Dim PtI As PointF = New PointF(PtCentre.X - d1 / 2, PtCentre.Y - d1 / 2)
        Dim PtSortie As PointF = New PointF(PtCentre.X - d2 / 2, PtCentre.Y - d2 / 2)

        Pth.AddArc(New RectangleF(PtI, New SizeF(d1, d1)), 0, 360)
        ' StartFigure begins a separate figure, so the inner circle is not joined to the outer one
        ' by a connecting line.
        Pth.StartFigure()
        Pth.AddArc(New RectangleF(PtSortie, New SizeF(d2, d2)), 0, 360)

        Return Pth

    End Function

    ''' <summary>
    ''' Builds a circle of diameter d1 centred on PtCentre, crossed by its horizontal diameter. For
    ''' centre (100, 100) and d1 = 10, the line runs from (95, 100) to (105, 100).
    ''' </summary>
    Private Function SetMonoTube_1(PtCentre As PointF, d1 As Single) As GraphicsPath
        Dim Pth As GraphicsPath = New GraphicsPath()

        Dim PtI As PointF = New PointF(PtCentre.X - d1 / 2, PtCentre.Y - d1 / 2)
        ' PtS1 and PtS2 are the left and right ends of the circle's middle row: the rectangle's
        ' left edge and left edge plus d1, both at half height.
        Dim PtS1 As PointF = New PointF(PtI.X, PtI.Y + d1 / 2)
        Dim PtS2 As PointF = New PointF(PtI.X + d1, PtI.Y + d1 / 2)

        Pth.AddArc(New RectangleF(PtI, New SizeF(d1, d1)), 0, 360)
        Pth.StartFigure()
        Pth.AddLine(PtS1, PtS2)

        Return Pth

    End Function

    ''' <summary>
    ''' Outlines a path in black and then disposes of it, so callers must hand over a freshly built
    ''' path and not use it afterwards, as SetRaccordement does with SetMonoTube results.
    ''' </summary>
    Private Sub DrawMonoTubePath(g As Graphics, Pth As GraphicsPath)
        Using Pth
            g.DrawPath(Pens.Black, Pth)
        End Using
    End Sub
    ''' <summary>
    ''' Shared click handler for every connection picture box. The numeric part of the control name
    ''' becomes the connection code. For example, "Pb104" becomes "104" and then 104, which selects
    ''' Case 104 in SetRaccordement. A box whose name leaves non-numeric text after removing "Pb"
    ''' would make CInt throw.
    ''' </summary>
    Private Sub Pb_Click(sender As Object, e As EventArgs) Handles Pb41.Click, Pb42.Click, Pb32.Click, Pb31.Click, Pb34.Click, Pb24.Click, Pb23.Click, Pb16.Click, Pb14.Click, Pb13.Click, Pb12.Click, Pb38.Click, Pb96.Click, Pb76.Click, Pb75.Click, Pb89.Click, Pb88.Click, Pb86.Click, Pb85.Click, Pb69.Click, Pb68.Click, Pb67.Click, Pb66.Click, Pb57.Click, Pb58.Click, Pb98.Click, Pb106.Click, Pb104.Click, Pb102.Click, Pb128.Click, Pb126.Click, Pb129.Click, Pb99.Click, Pb108.Click
        Dim Pb As UltraPictureBox = sender
        m_TypeRacc = CInt(Pb.Name.Replace("Pb", ""))
        ' Refresh repaints PictureBox at once, so the diagram reflects the newly chosen code.
        Me.PictureBox.Refresh()
    End Sub

    ''' <summary>
    ''' Highlights the hovered box with a red background and a small horizontal padding;
    ''' Pb_MouseLeave restores both values. Only the boxes listed in Handles respond.
    ''' </summary>
    Private Sub Pb_MouseHover(sender As Object, e As EventArgs) Handles Pb41.MouseHover, Pb42.MouseHover, Pb32.MouseHover, Pb31.MouseHover, Pb34.MouseHover, Pb24.MouseHover, Pb23.MouseHover, Pb16.MouseHover, Pb14.MouseHover, Pb13.MouseHover, Pb12.MouseHover, Pb38.MouseHover, Pb96.MouseHover, Pb76.MouseHover, Pb75.MouseHover, Pb89.MouseHover, Pb88.MouseHover, Pb86.MouseHover, Pb85.MouseHover, Pb69.MouseHover, Pb68.MouseHover, Pb67.MouseHover, Pb66.MouseHover, Pb57.MouseHover, Pb58.MouseHover, Pb98.MouseHover, Pb106.MouseHover, Pb104.MouseHover, Pb102.MouseHover, Pb128.MouseHover, Pb126.MouseHover, Pb129.MouseHover, Pb99.MouseHover, Pb108.MouseHover
        Dim Pb As UltraPictureBox = sender
        Pb.BackColor = Color.Red
        Pb.Padding = New Size(2, 0)
    End Sub

    Private Sub Pb_MouseLeave(sender As Object, e As EventArgs) Handles Pb41.MouseLeave, Pb42.MouseLeave, Pb32.MouseLeave, Pb31.MouseLeave, Pb34.MouseLeave, Pb24.MouseLeave, Pb23.MouseLeave, Pb16.MouseLeave, Pb14.MouseLeave, Pb13.MouseLeave, Pb12.MouseLeave, Pb38.MouseLeave, Pb96.MouseLeave, Pb76.MouseLeave, Pb75.MouseLeave, Pb89.MouseLeave, Pb88.MouseLeave, Pb86.MouseLeave, Pb85.MouseLeave, Pb69.MouseLeave, Pb68.MouseLeave, Pb67.MouseLeave, Pb66.MouseLeave, Pb57.MouseLeave, Pb58.MouseLeave, Pb98.MouseLeave, Pb106.MouseLeave, Pb104.MouseLeave, Pb102.MouseLeave, Pb128.MouseLeave, Pb126.MouseLeave, Pb129.MouseLeave, Pb99.MouseLeave, Pb108.MouseLeave
        Dim Pb As UltraPictureBox = sender
        Pb.BackColor = Color.White
        Pb.Padding = New Size(0, 0)

    End Sub

    ''' <summary>
    ''' Enables the add, delete and value buttons only when a real data row is active. They are
    ''' disabled on the fixed add row and on the filter row, where those actions have no record to
    ''' act on.
    ''' </summary>
    Private Sub GridCotes_AfterRowActivate(sender As Object, e As EventArgs) Handles GridCotes.AfterRowActivate
        Dim Row As UltraGridRow = Me.GridCotes.ActiveRow
        If Row.IsAddRow = False And Row.IsFilterRow = False Then
            Me.BindingNavigatorAddNewItem.Enabled = True
            Me.BindingNavigatorDeleteItem.Enabled = True
            Me.BtnDefValues.Enabled = True
            Me.BtnSetValues.Enabled = True
        Else
            Me.BindingNavigatorAddNewItem.Enabled = False
            Me.BindingNavigatorDeleteItem.Enabled = False
            Me.BtnDefValues.Enabled = False
            Me.BtnSetValues.Enabled = False
        End If
    End Sub

    Private Sub GridCotes_AfterRowFilterChanged(sender As Object, e As AfterRowFilterChangedEventArgs) Handles GridCotes.AfterRowFilterChanged
        If e.Column.Key = "Catégorie" Then
        End If

    End Sub
    ''' <summary>
    ''' Configures the grid when its layout initializes, band columns first and then the layout
    ''' settings. Any exception, such as a column key the bound data lacks, is reported in a message
    ''' box instead of escaping the event.
    ''' </summary>
    Private Sub GridCotes_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCotes.InitializeLayout
        Try

            GridCotesInitBand_0(e.Layout.Bands(0))

            Me.GridCotes.Text = "Cotes Radiateur"

            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            e.Layout.ViewStyle = UltraWinGrid.ViewStyle.SingleBand
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" + vbCrLf + ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets up band 0: column captions, widths, editing behaviour and default values for new rows,
    ''' then the band override for adding, deleting and filtering.
    ''' </summary>
    Private Sub GridCotesInitBand_0(GridBand As UltraGridBand)


        GridBand.HeaderVisible = False
        With GridBand
            With .Header
                .Caption = "Cotes Radiateur"
                .Appearance.BackColor = Color.FromArgb(255, 128, 255)
                .Appearance.BackColor2 = Color.FromArgb(255, 192, 255)
            End With

        End With

        ' Create stays hidden but gives new rows the value "USER".
        With GridBand.Columns("Create")
            .Hidden = True
            .Header.Caption = "Create"
            .DefaultCellValue = "USER"
        End With

        With GridBand.Columns("Désignation")
            .Hidden = False
            .Header.Caption = "Désignation"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 150
            .DefaultCellValue = ""

        End With

        ' The numeric dimension columns start new rows at 0 and can be edited directly by
        ' clicking, which selects the cell's text.
        With GridBand.Columns("Longueur")
            .Hidden = False
            .Header.Caption = "Longueur"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With

        With GridBand.Columns("Profondeur")
            .Hidden = False
            .Header.Caption = "Profondeur"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With


        With GridBand.Columns("Hauteur")
            .Hidden = False
            .Header.Caption = "Hauteur"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 75
            .DefaultCellValue = 0
        End With

        With GridBand.Columns("DistanceMur")
            .Hidden = False
            .Header.Caption = "Distance Mur"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 100
            .DefaultCellValue = 0
        End With

        ' Rtype defaults to 12, one of the codes SetRaccordement handles.
        With GridBand.Columns("Rtype")
            .Hidden = False
            .Header.Caption = "Type de Raccordement"
            .CellActivation = Activation.AllowEdit
            .CellClickAction = CellClickAction.EditAndSelectText
            .CellMultiLine = DefaultableBoolean.False
            .AllowRowFiltering = DefaultableBoolean.False
            .Width = 50
            .DefaultCellValue = 12
        End With

        ' The add row is fixed at the bottom, and the filter row offers only the Equals operator,
        ' with Equals preselected.
        With GridBand.Override
            .AllowDelete = DefaultableBoolean.True
            .AllowAddNew = AllowAddNew.FixedAddRowOnBottom
            .RowSizing = RowSizing.AutoFree
            .RowSizingAutoMaxLines = 5
            .RowSelectors = DefaultableBoolean.True
            .RowSelectorStyle = HeaderStyle.XPThemed
            .RowSizing = RowSizing.AutoFree
            .RowSelectorHeaderStyle = RowSelectorHeaderStyle.ExtendFirstColumn
            .TemplateAddRowPrompt = "Click ici pour une nouvelle Radiateur..."
            .TemplateAddRowPromptAppearance.ForeColor = Color.Maroon
            .TemplateAddRowPromptAppearance.FontData.Bold = DefaultableBoolean.True
            .TemplateAddRowAppearance.BackColor = Color.FromArgb(245, 250, 255)
            .TemplateAddRowAppearance.ForeColor = SystemColors.GrayText
            .AddRowAppearance.BackColor = Color.LightYellow
            .AddRowAppearance.ForeColor = Color.Blue
            .TemplateAddRowSpacingAfter = -1
            .TemplateAddRowSpacingBefore = -1
            .SpecialRowSeparator = SpecialRowSeparator.FixedRows
            .SpecialRowSeparatorAppearance.BackColor = Color.Maroon

            .AllowRowFiltering = DefaultableBoolean.True
            .FilterUIType = FilterUIType.FilterRow
            .FilterEvaluationTrigger = FilterEvaluationTrigger.Default
            .FilterOperandStyle = FilterOperandStyle.UseColumnEditor
            .FilterOperatorLocation = FilterOperatorLocation.WithOperand
            .FilterOperatorDropDownItems = FilterOperatorDropDownItems.Equals
            .FilterOperatorDefaultValue = FilterOperatorDefaultValue.Equals
            .FilterRowPrompt = ""
        End With

    End Sub

    ''' <summary>
    ''' Replaces the grid's built-in deletion prompt with a Yes/No question whose default button is
    ''' No. For 3 selected rows the text reads "3 Enregistrement(s)". Yes lets the deletion proceed
    ''' and sets DataChanged; No cancels it, leaving the rows and DataChanged untouched.
    ''' </summary>
    Private Sub GridCotes_BeforeRowsDeleted(sender As Object, e As BeforeRowsDeletedEventArgs) Handles GridCotes.BeforeRowsDeleted
        e.DisplayPromptMsg = False
        Dim Rep As DialogResult = MessageBox.Show("Voulez-vous vraiment supprimer " + e.Rows.Length.ToString + " Enregistrement(s) ?.", "Supprimer", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        Select Case Rep
            Case DialogResult.Yes
                DataChanged = True
            Case DialogResult.No
                e.Cancel = True
        End Select
    End Sub
End Class
