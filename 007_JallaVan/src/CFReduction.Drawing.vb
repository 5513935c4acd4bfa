' Draws a dimensioned side profile of a reduction (a wide cylinder of diameter D and length h, a
' sloped transition, then a narrow cylinder of diameter d1 and length h1, whose axis is shifted by
' A) and keeps it in step with the input controls. Text boxes, the track bar and the option sets
' each write into the form's m_ fields and then repaint the PictureBox, whose Paint event calls
' Draw. Three flags (m_ChpValidatedEvent, m_TbValueChanged, m_OptSetAValueChanged) are raised
' while one handler updates another control, so the handler that control fires does not overwrite
' the value being set. Draw builds the contour in model units, moves it to the origin, scales it
' to the box and centres it, then draws outline, axis, mark and CsCote dimensions and moves the
' value labels next to them. Option Compare Text makes every name and key match in the Select Case
' blocks case-insensitive.
Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports SSDocument
Imports MelviBex
Imports SSCatalogueFunctions 'Fonction de gestion des Bases Annexes

Partial Public Class CFReduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the seven dimension boxes; the control's Name picks which field receives the
    ''' parsed number, so renaming a box silently stops its value being stored.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpScaleAxe.Validated, _
                                                                                            ChpA.Validated, _
                                                                                            ChpDiamètre1.Validated, _
                                                                                            ChpDiamètre.Validated, _
                                                                                            ChpH0.Validated, _
                                                                                            Chph.Validated, _
                                                                                            Chph1.Validated

        Dim Chp As GaldaNex.TextBoxPlus = sender
        ' Kept True for the whole handler so TrackBar_ValueChanged ignores any value change that
        ' occurs meanwhile.
        m_ChpValidatedEvent = True

        Try
            Dim Value As Double = Convert.ToDouble(Chp.Text)
            Select Case Chp.Name
                Case "ChpDiamètre"
                    m_Diamètre = Value
                Case "ChpDiamètre1"
                    m_Diamètre1 = Value
                Case "ChpH0"
                    m_H0 = Value
                Case "Chph"
                    m_h = Value
                Case "Chph1"
                    m_h1 = Value
                Case "ChpA"
                    m_A = Value
                Case "ChpScaleAxe"
                    m_EchTlAxe = Value
            End Select
            SetValues()
            PictureBox.Refresh()

        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbNewLine & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reset after the Try so a failed parse does not leave the track bar blocked.
        m_ChpValidatedEvent = False
    End Sub
    ''' <summary>
    ''' Degrees to radians, e.g. 90 gives π/2.
    ''' </summary>
    Private Function DegToRad(ByVal Value As Double) As Double
        Return Value / 180 * Math.PI
    End Function

    Private Sub TrackBar_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    TrackBar.ValueChanged

        ' Skips the update when the change comes from a text box validation or from OptSetA
        ' recomputing A.
        If Not m_ChpValidatedEvent And Not m_OptSetAValueChanged Then
            m_TbValueChanged = True
            ' A takes the track bar's value, so it can only be a whole number here.
            m_A = TrackBar.Value
            ChpA.Value = m_A.ToString
            ' Selecting option 0 fires OptSetAspect_ValueChanged, which does nothing because
            ' m_TbValueChanged is still True.
            OptSetA.CheckedIndex = 0
            PictureBox.Refresh()

            m_TbValueChanged = False
        End If
    End Sub

    Private Sub OptSetAspect_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        OptSetAspect.ValueChanged, _
        OptSetA.ValueChanged

        Dim OptSet As UltraOptionSet = sender

        ' Ignores the option change caused by the track bar.
        If Not m_TbValueChanged Then

            Select Case OptSet.Name
                Case "OptSetA"
                    m_OptSetAValueChanged = True
                    ' Index 1 aligns the narrow end with the y=0 edge and index 3 with the y=D
                    ' edge. Example D=100, d1=60: index 1 gives A=20, so the narrow end spans y=0
                    ' to 60; index 3 gives A=-20, spanning 40 to 100; index 2 centres it (20 to
                    ' 80). Index 0 leaves A as it is.
                    Select Case OptSet.CheckedIndex
                        Case 1
                            m_A = (m_Diamètre - m_Diamètre1) / 2
                        Case 2
                            m_A = 0
                        Case 3
                            m_A = ((m_Diamètre - m_Diamètre1) / 2) * -1
                    End Select
                    SetValues()
                    m_OptSetAValueChanged = False
                Case "OptSetAspect"
                    ' Index 0 is the open aspect. Draw reads OptSetAspect.CheckedIndex itself
                    ' rather than m_OptFermé.
                    If OptSet.CheckedIndex = 0 Then
                        m_OptFermé = False
                    Else
                        m_OptFermé = True
                    End If
            End Select

            PictureBox.Refresh()

        End If
    End Sub

    Private Sub Tab_ActiveTabChanged(ByVal sender As Object, ByVal e As ActiveTabChangedEventArgs) Handles Tab.ActiveTabChanged
        ' On entering the Values tab, selects the active row, or the first row when none is
        ' active, if the grid has rows.
        Select Case e.Tab.Key
            Case "Values"
                If GridCotes.Rows.Count > 0 Then
                    If GridCotes.ActiveRow Is Nothing Then
                        GridCotes.Rows(0).Selected = True
                    Else
                        GridCotes.ActiveRow.Selected = True
                    End If
                End If
        End Select
    End Sub
    Private Sub OptScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        PictureBox.Refresh()
    End Sub
    Private Sub ChkMarques_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        ChkMarques.CheckedChanged

        PictureBox.Refresh()
    End Sub

    Private Sub PictureBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles _
        PictureBox.Paint

        Draw(e)
    End Sub
    ''' <summary>
    ''' All five lengths must be strictly positive; A may be zero or negative. A False result makes
    ''' Draw show LblError and draw nothing.
    ''' </summary>
    Private Function CtrlArguments() As Boolean

        Dim Ok As Boolean = True

        If m_H0 <= 0 Or _
            m_Diamètre <= 0 Or _
            m_Diamètre1 <= 0 Or _
            m_h <= 0 Or _
            m_h1 <= 0 Then

            Ok = False
        End If

        Return Ok
    End Function

    ''' <summary>
    ''' Runs on every paint. Labels are only moved when the arguments are valid, so after an invalid
    ''' entry they stay where the last good drawing put them.
    ''' </summary>
    Public Overloads Sub Draw(ByVal e As System.Windows.Forms.PaintEventArgs)

        If CtrlArguments() = True Then

            LblError.Visible = False
            Dim mMtxSc As Drawing2D.Matrix
            Dim mMtxMv As Drawing2D.Matrix
            ' Reset before GetMtxScale recomputes it; every CsCote below multiplies a model length
            ' by this factor.
            m_Scale = 1

            Dim pnBlack2 As New Pen(Color.Black, 2)
            Dim pnBlack1 As New Pen(Color.Black, 1)
            Dim pnbleu As New Pen(Color.Blue, 1)
            pnbleu.DashStyle = Drawing2D.DashStyle.DashDot
            pnbleu.DashPattern = New Single() {20, 5, 2, 5}

            ' Axis points at the centre height D/2, the narrow part lowered by A; stored in
            ' m_PtAxe and m_PtInsert but not drawn here.
            Dim ptPoints(3) As PointF
            ptPoints(0) = New PointF(0, m_Diamètre / 2)
            ptPoints(1) = New PointF(m_h, m_Diamètre / 2)
            ptPoints(2) = New PointF(m_H0 - m_h1, m_Diamètre / 2 - m_A)
            ptPoints(3) = New PointF(m_H0, m_Diamètre / 2 - m_A)
            m_PtAxe = ptPoints
            m_PtInsert = ptPoints(0)


            ' Eight contour corners in model units, counter-clockwise from the wide end's y=0
            ' corner. Example D=100, d1=60, A=0, H0=200, h=50, h1=40: (0,0), (0,100), (50,100),
            ' (160,80), (200,80), (200,20), (160,20), (50,0).
            Dim ptCoord(7) As PointF
            Dim dTh As Double = (m_Diamètre - m_Diamètre1) / 2
            ptCoord(0) = New PointF(0, 0)
            ptCoord(1) = New PointF(0, m_Diamètre)
            ptCoord(2) = New PointF(m_h, m_Diamètre)
            ptCoord(3) = New PointF(m_H0 - m_h1, m_Diamètre - dTh - m_A)
            ptCoord(4) = New PointF(m_H0, m_Diamètre - dTh - m_A)
            ptCoord(5) = New PointF(m_H0, dTh - m_A)
            ptCoord(6) = New PointF(m_H0 - m_h1, dTh - m_A)
            ptCoord(7) = New PointF(m_h, 0)
            m_PtContour = ptCoord

            Dim gp As New Drawing2D.GraphicsPath
            Dim PtContour As PointF()
            Dim ptSymetrie As PointF()

            With gp

                'Calcul du scale de Dessin
                .AddLines(ptCoord)
                ' CloseFigure adds no point, so PathPoints keeps the same eight indices as
                ' ptCoord; every PtContour(n) reference below depends on that order.
                .CloseFigure()
                Dim rctContour As RectangleF = .GetBounds
                Dim mMtxTr As New Drawing2D.Matrix
                ' Moving the bounds to the origin first lets the scale matrix enlarge the figure
                ' without also pushing it off-centre.
                mMtxTr.Translate(rctContour.Left * (-1), rctContour.Top * (-1))
                .Transform(mMtxTr)
                mMtxTr.Dispose()
                ' Only the bounds are used; GetMtxScale reads the PictureBox size directly.
                mMtxSc = GetMtxScale(PictureBox.Size, .GetBounds)
                .Transform(mMtxSc)

                'Deplacement du dessin dans la PictureBox
                rctContour = .GetBounds
                mMtxMv = GetMtxMove(rctContour)
                .Transform(mMtxMv)

                ' From here on all points are in pixels, with Y growing downward, so the model's
                ' y=0 edge is at the top of the picture.
                PtContour = .PathPoints()

                'Contour
                If OptSetAspect.CheckedIndex = 0 Then
                    ' The open aspect leaves out the two end faces (0 to 1 and 4 to 5).
                    e.Graphics.DrawLine(pnBlack2, PtContour(1), PtContour(2))
                    e.Graphics.DrawLine(pnBlack2, PtContour(2), PtContour(3))
                    e.Graphics.DrawLine(pnBlack2, PtContour(3), PtContour(4))
                    e.Graphics.DrawLine(pnBlack2, PtContour(5), PtContour(6))
                    e.Graphics.DrawLine(pnBlack2, PtContour(6), PtContour(7))
                    e.Graphics.DrawLine(pnBlack2, PtContour(7), PtContour(0))
                Else
                    e.Graphics.DrawPath(pnBlack2, gp)
                End If
            End With

            'cote plate
            Dim gp1 As New Drawing2D.GraphicsPath
            ' Two separate figures give the vertical section lines where each cylinder meets the
            ' transition.
            With gp1
                .StartFigure()
                .AddLine(PtContour(2), PtContour(7))
                .StartFigure()
                .AddLine(PtContour(3), PtContour(6))

                Dim ptCote As PointF() = gp1.PathPoints
                e.Graphics.DrawPath(pnBlack2, gp1)
            End With

            'Ligne axiale
            Dim gp2 As New Drawing2D.GraphicsPath
            With gp2
                ' The axis runs through the midpoints of the four vertical cross sections, so it
                ' bends with the offset A.
                .AddLine(GrFunctions.GetMiddlePoint(PtContour(0), PtContour(1)), GrFunctions.GetMiddlePoint(PtContour(2), PtContour(7)))
                .AddLine(GrFunctions.GetMiddlePoint(PtContour(2), PtContour(7)), GrFunctions.GetMiddlePoint(PtContour(3), PtContour(6)))
                .AddLine(GrFunctions.GetMiddlePoint(PtContour(3), PtContour(6)), GrFunctions.GetMiddlePoint(PtContour(4), PtContour(5)))
                e.Graphics.DrawPath(pnbleu, gp2)
                ptSymetrie = gp2.PathPoints
                Dim Pt As PointF = ptSymetrie(0)
                ' The mark sits at the left end of the axis; ChkMarques only switches its colour
                ' between red and gray.
                Dim gpMark As Drawing2D.GraphicsPath = GrFunctions.SetMarque(10, Pt, 3, 0)

                If ChkMarques.Checked = True Then
                    Using pnMark As New Pen(Color.Red, 1)
                        e.Graphics.DrawPath(pnMark, gpMark)
                    End Using
                Else
                    Using pnMark As New Pen(Color.Gray, 1)
                        e.Graphics.DrawPath(pnMark, gpMark)
                    End Using
                End If
                gpMark.Dispose()
            End With

            'Cote D
            Dim Cote1 As New CsCote(m_Diamètre * m_Scale, 10, 50, 10, PtContour(0), 90, Nothing)
            With Cote1
                e.Graphics.DrawPath(pnBlack1, .SetCote)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
            End With
            ' Places the label at the dimension's middle point, shifted a few pixels.
            LblD.Location = GetTxtPoint(Cote1.MiddleLcote, -2, -5)

            'Cote d1
            Dim Cote1b As New CsCote(m_Diamètre1 * m_Scale, 10, 50, 10, PtContour(4), -90, Nothing)
            With Cote1b
                e.Graphics.DrawPath(pnBlack1, .SetCote)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
            End With
            Lbld1.Location = GetTxtPoint(Cote1b.MiddleLcote, -5, -5)

            'cote H0
            Dim PtH0 As PointF
            ' Anchors H0 on whichever end reaches lower on screen, so the dimension clears both
            ' cylinders; the line drawn after it extends to the other end's corner.
            If PtContour(1).Y >= PtContour(4).Y Then
                PtH0 = PtContour(1)
            Else
                PtH0 = New PointF(PtContour(0).X, PtContour(4).Y)
            End If
            Dim Cote2 As New CsCote(m_H0 * m_Scale, 10, 50, 10, PtH0, 0, Nothing)
            With Cote2
                e.Graphics.DrawPath(pnBlack1, .SetCote)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
            End With
            LblH0.Location = GetTxtPoint(Cote2.MiddleLcote, -2, -3)
            If PtContour(1).Y >= PtContour(4).Y Then
                e.Graphics.DrawLine(pnBlack1, Cote2.PtFl2, New PointF(PtContour(4).X, PtContour(4).Y + 10))
            Else
                e.Graphics.DrawLine(pnBlack1, Cote2.PtFl1, New PointF(PtContour(1).X, PtContour(1).Y + 10))
            End If

            'cote h
            Dim Cote3 As New CsCote(m_h * m_Scale, 10, 50, 10, PtContour(7), 180, Nothing)

            With Cote3
                e.Graphics.DrawPath(pnBlack1, .SetCote)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
            End With
            Lblh.Location = GetTxtPoint(Cote3.MiddleLcote, -2, -3)

            'Cote h1
            Dim Cote4 As New CsCote(m_h1 * m_Scale, 10, 50, 10, PtContour(5), 180, Nothing)

            With Cote4
                e.Graphics.DrawPath(pnBlack1, .SetCote)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
            End With
            Lblh1.Location = GetTxtPoint(Cote4.MiddleLcote, -2, -3)

            Using pnGray As New Pen(Color.Gray, 0.5)
                ' A thin gray line joins the ends of the h and h1 dimensions across the
                ' transition.
                e.Graphics.DrawLine(pnGray, Cote3.PtFl1, Cote4.PtFl2)
            End Using

            'Cote symétrie
            If m_A = 0 Then
                LblA.Visible = False
            Else
                LblA.Visible = True
                Dim Cote5 As New CsCote(m_A * m_Scale * -1, 10, 25, 10, ptSymetrie(0), 90, Nothing)
                With Cote5
                    e.Graphics.DrawPath(pnBlack1, .SetCote)
                    e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                    e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)

                    ' The label goes in the middle only when the scaled offset exceeds 30 px;
                    ' otherwise it moves beside the arrow end, above for positive A and below for
                    ' negative. Example: A=5 at scale 2 gives 10 px, so it is placed beside the
                    ' arrow end.
                    If Math.Abs(m_A * m_Scale) > 30 Then
                        LblA.Location = GetTxtPoint(Cote5.MiddleLcote, 0, -5)
                    ElseIf m_A > 0 Then
                        LblA.Location = GetTxtPoint(Cote5.PtFl2, 0, -30)
                    Else
                        LblA.Location = GetTxtPoint(Cote5.PtFl2, 0, 10)
                    End If
                End With
                e.Graphics.DrawLine(pnBlack1, Cote5.PtFl2, New PointF(ptSymetrie(2).X - 10, ptSymetrie(2).Y))
            End If
            ' Pens, paths and matrices created above are released here; the error branch creates
            ' none.
            pnBlack2.Dispose()
            pnBlack1.Dispose()
            pnbleu.Dispose()
            gp.Dispose()
            gp1.Dispose()
            gp2.Dispose()
            mMtxSc.Dispose()
            mMtxMv.Dispose()
        Else
            'Erreur Paramétres
            LblError.Visible = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Single to Integer conversion rounds to the nearest value with ties going to even, e.g. 10.5
    ''' gives 10 and 11.5 gives 12.
    ''' </summary>
    Private Function GetTxtPoint(ByVal Pt As System.Drawing.PointF, _
                                    ByVal offsetx As Single, _
                                    ByVal offsety As Single) As System.Drawing.Point
        Dim Ptx As Integer = Pt.X + offsetx
        Dim Pty As Integer = Pt.Y + offsety
        Return New System.Drawing.Point(Ptx, Pty)
    End Function
    ''' <summary>
    ''' Translation that centres the bounds in the box. Example: a 600x400 box and bounds at (0,0)
    ''' sized 450x250 give a shift of (75,75).
    ''' </summary>
    Private Function GetMtxMove(ByVal FigBound As RectangleF) As Drawing2D.Matrix

        Dim PicWidth As Single = PictureBox.Width
        Dim PicHeight As Single = PictureBox.Height
        Dim FigWidth As Single = FigBound.Width
        Dim FigHeight As Single = FigBound.Height

        Dim mMatrix As New Drawing2D.Matrix
        mMatrix.Translate((FigBound.Left * (-1)) + (PicWidth - FigWidth) / 2, (FigBound.Top * (-1)) + (PicHeight - FigHeight) / 2)

        Return mMatrix

    End Function
    ''' <summary>
    ''' The usable area is the box minus 150 px each way, which leaves at least a 75 px margin per
    ''' side for dimensions once GetMtxMove centres the figure.
    ''' </summary>
    Private Function GetMtxScale(ByVal pSize As Size, ByVal cBounds As RectangleF) As Drawing2D.Matrix

        'Récupère les dimensions de la figure
        Dim FigWidth As Single = Math.Abs(cBounds.Width)
        Dim FigHeight As Single = Math.Abs(cBounds.Height)

        'Récupère les dimensions du d'affichage
        Dim PicWidth As Single = PictureBox.Width - 150
        Dim PicHeight As Single = PictureBox.Height - 150

        'Calcul la Différence entre les deux
        Dim x As Single = PicWidth - FigWidth
        Dim y As Single = PicHeight - FigHeight

        'Calcul et Applique le facteur d'échelle
        Dim mMtxSc As New Drawing2D.Matrix

        Try
            ' Fits the direction with less spare room first, then shrinks if the other direction
            ' overflows. Example: a 750x450 box gives 600x300; a 200x100 figure has slack 400 and
            ' 200, so the scale is 300/100=3, and the width 600 still fits.
            If x >= y Then
                m_Scale = PicHeight / FigHeight
                If FigWidth * m_Scale > PicWidth Then
                    m_Scale = PicWidth / FigWidth
                End If
            Else
                m_Scale = PicWidth / FigWidth
                If FigHeight * m_Scale > PicHeight Then
                    m_Scale = PicHeight / FigHeight
                End If
            End If

        Catch ex As Exception
            m_Scale = 1
        End Try

        'Scale
        mMtxSc.Scale(m_Scale, m_Scale)

        Return mMtxSc

    End Function

    Private Sub GridCotes_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    GridCotes.AfterRowActivate

        Dim Row As UltraGridRow = GridCotes.ActiveRow

        ' The navigator and value buttons are active only on a real data row, not on the grid's
        ' add-row or filter row.
        If Not Row.IsAddRow And Not Row.IsFilterRow Then
            BindingNavigatorAddNewItem.Enabled = True
            BindingNavigatorDeleteItem.Enabled = True
            BtnDefValues.Enabled = True
            BtnSetValues.Enabled = True

        Else
            BindingNavigatorAddNewItem.Enabled = False
            BindingNavigatorDeleteItem.Enabled = False
            BtnDefValues.Enabled = False
            BtnSetValues.Enabled = False
        End If

    End Sub
    Private Sub GridCotes_AfterRowFilterChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles _
    GridCotes.AfterRowFilterChanged

        Select Case e.Column.Key
            Case "Catégorie"
        End Select

    End Sub

    Private Sub GridCotes_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles _
        GridCotes.InitializeLayout

        Try
            ' Band 0 columns are set up first; the caption, scrolling and single-band layout
            ' follow.
            GridCotesInitBand_0(e.Layout.Bands(0))

            GridCotes.Text = "Cotes Réduction"
            e.Layout.CaptionVisible = DefaultableBoolean.True
            e.Layout.ScrollStyle = ScrollStyle.Immediate
            e.Layout.ScrollBounds = ScrollBounds.ScrollToLastItem
            e.Layout.AutoFitStyle = AutoFitStyle.ExtendLastColumn


            e.Layout.ViewStyle = ViewStyle.SingleBand
        Catch ex As Exception
            ' Layout errors are reported in a message box instead of propagating, so the form
            ' still opens.
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbNewLine & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
