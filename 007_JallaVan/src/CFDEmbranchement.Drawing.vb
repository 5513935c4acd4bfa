' Draws a dimensioned sketch of a branch pipe: a circle of diameter D, a branch of diameter D1
' running out to X2, a dash-dot centre axis, a marker and dimension lines. Field handlers check
' each entry, copy it into the m_ members and repaint, and the Paint handler calls Draw, which
' first rechecks those members with CtrlArguments. Draw fits the figure to the picture box with
' one scale matrix and one move matrix, both taken from the axis bounds and then applied to every
' other path. m_ChpValidatedEvent and m_TbValueChanged are raised briefly so that changes the
' handlers make themselves are ignored by the TrackBar and option-set handlers. The grid handlers
' set up the dimensions grid and enable its buttons.
Option Compare Text
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports GaldaNex
Partial Public Class CFDEmbranchement
    Inherits System.Windows.Forms.Form

    Private Sub Chp_OnValidated(sender As Object, e As CancelEventArgs) Handles ChpScaleAxe.OnValidated, ChpAngle.OnValidated, ChpDiamètre.OnValidated, ChpX1.OnValidated, ChpX3.OnValidated, ChpDiamètre1.OnValidated, ChpHauteur.OnValidated, ChpX2.OnValidated
        Dim ChpTmp As TextBoxPlus = CType(sender, TextBoxPlus)

        Try
            Dim vTmp As Double = Convert.ToDouble(ChpTmp.Text)

            If ChpTmp.Name = "ChpAngle" Then
                If vTmp < -45 Then
                    MessageBox.Show("Valeur négative trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
                If vTmp > 45 Then
                    MessageBox.Show("Valeur positive trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            Else
                If vTmp <= 0 Then
                    MessageBox.Show("Valeur négative ou 0 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            ' Cross-field checks run only once the range check has passed, so one entry never gets
            ' two messages.
            If Not e.Cancel Then
                Select Case ChpTmp.Name
                    Case "ChpDiamètre"
                        If vTmp < m_D1 Then
                            MessageBox.Show("Cette valeur doit être plus grande ou égal à D1 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    Case "ChpDiamètre1"
                        If vTmp > m_D Then
                            MessageBox.Show("Cette valeur doit être plus petite ou égal à D !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                    Case "ChpX2"
                        If vTmp <= m_D / 2 Then
                            MessageBox.Show("Cette valeur doit être plus grande que D/2 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs once a field has passed validation. It stores the value in its member, then calls
    ''' SetValues and repaints.
    ''' </summary>
    Private Sub Chp_Validated(sender As Object, e As EventArgs) Handles ChpScaleAxe.Validated, ChpAngle.Validated, ChpDiamètre.Validated, ChpX1.Validated, ChpX3.Validated, ChpDiamètre1.Validated, ChpHauteur.Validated, ChpX2.Validated
        Dim ChpTmp As TextBoxPlus = CType(sender, TextBoxPlus)
        ' While this flag is set, UltraTrackBar1_ValueChanged ignores the TrackBar.Value write
        ' below, so it does not rewrite m_Angle or ChpAngle. The flag is cleared after the Try, so
        ' it is also cleared when an error is caught.
        m_ChpValidatedEvent = True
        Try
            Dim vTmp As Double = Convert.ToDouble(ChpTmp.Text)

            Select Case ChpTmp.Name
                Case "ChpAngle"
                    m_Angle = vTmp
                    ' The track bar works in tenths of a degree: 12.5° becomes 125. CInt rounds
                    ' any finer fraction.
                    Me.TrackBar.Value = CInt(vTmp * 10)
                Case "ChpDiamètre"
                    m_D = vTmp
                Case "ChpDiamètre1"
                    m_D1 = vTmp
                Case "ChpHauteur"
                    m_H0 = vTmp
                Case "ChpX1"
                    m_X1 = vTmp
                Case "ChpX2"
                    m_X2 = vTmp
                Case "ChpX3"
                    m_X3 = vTmp
                Case "ChpScaleAxe"
                    m_EchTlAxe = vTmp
            End Select
            SetValues()
            PictureBox.Refresh()
        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        m_ChpValidatedEvent = False
    End Sub

#Region "Variables Globales  Figure"

#Region "déclarations Membres"

#Region "Déclaration des variables membres"
    'données egt
    '-------------------
    '----------------------
    '----------------------

#End Region

#End Region

#End Region

#Region "Subs privées"

    ''' <summary>
    ''' Degrees to radians, e.g. 90 gives π/2.
    ''' </summary>
    Private Function DegToRad(ByVal Value As Double) As Double
        Return Value / 180.0# * Math.PI
    End Function

    ''' <summary>
    ''' Reverse of the field-to-bar sync: a bar value of 125 sets m_Angle to 12.5 and writes "12.5"
    ''' into ChpAngle. m_TbValueChanged is raised meanwhile so that OptSetAspect_ValueChanged
    ''' ignores option changes in that window.
    ''' </summary>
    Private Sub UltraTrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar.ValueChanged
        If Not m_ChpValidatedEvent Then
            m_TbValueChanged = True
            m_Angle = TrackBar.Value / 10.0
            ChpAngle.Text = m_Angle.ToString
            PictureBox.Refresh()
            m_TbValueChanged = False
        End If
    End Sub

    ''' <summary>
    ''' OptSetX2 picks how X2 is measured: index 0 projects X2 by the angle's cosine in Draw.
    ''' OptSetAspect index 0 gives an open contour; any other index gives a closed one.
    ''' </summary>
    Private Sub OptSetAspect_ValueChanged(sender As Object, e As EventArgs) Handles OptSetAspect.ValueChanged, OptSetX2.ValueChanged
        Dim OptSetTmp As Infragistics.Win.UltraWinEditors.UltraOptionSet = CType(sender, Infragistics.Win.UltraWinEditors.UltraOptionSet)
        If Not m_TbValueChanged Then
            Select Case OptSetTmp.Name
                Case "OptSetX2"
                    m_OptX2Angle = OptSetX2.CheckedIndex
                Case "OptSetAspect"
                    If OptSetTmp.CheckedIndex = 0 Then
                        m_OptFermé = False
                    Else
                        m_OptFermé = True
                    End If
            End Select
            PictureBox.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' When the "Values" tab opens, a row is selected so the grid shows a current row: the active
    ''' row if there is one, else the first.
    ''' </summary>
    Private Sub Tab_ActiveTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles Tab.ActiveTabChanged
        If e.Tab.Key = "Values" Then
            If GridCotes.Rows.Count > 0 Then

                If GridCotes.ActiveRow Is Nothing Then
                    GridCotes.Rows(0).Selected = True
                Else
                    GridCotes.ActiveRow.Selected = True
                End If
            End If
        End If
    End Sub

    Private Sub OptScale_CheckedChanged(sender As Object, e As EventArgs)
        PictureBox.Refresh()
    End Sub

    Private Sub ChkMarques_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMarques.CheckedChanged
        PictureBox.Refresh()
    End Sub

    Private Sub PictureBox_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox.Paint
        Draw(e)
    End Sub

    ''' <summary>
    ''' Repeats the field validation rules on the stored members: D, D1 and X2 positive, D &gt;= D1
    ''' and X2 &gt; D/2. The angle is not checked here. Draw paints nothing when this returns False.
    ''' </summary>
    Private Function CtrlArguments() As Boolean
        Dim bRes As Boolean = True

        If m_D <= 0 Or m_D1 <= 0 Or m_X2 <= 0 Then
            bRes = False
        End If

        If bRes Then
            If m_D < m_D1 Or m_X2 <= m_D / 2 Then
                bRes = False
            End If
        End If

        Return bRes
    End Function

    Public Sub Draw(e As PaintEventArgs)

        If CtrlArguments() Then
            Me.LblError.Visible = False

            Dim rayon As Single = CSng(m_D / 2)
            Dim rayon1 As Single = CSng(m_D1 / 2)
            Dim mtxreturn As New Matrix
            Dim mtxscale As New Matrix
            ' Reset before GetMtxScale overwrites it. The dimension lines below multiply model
            ' lengths by m_Scale to get pixels.
            m_Scale = 1
            Dim penaxe As New Pen(Color.Black, 2)
            Dim penline As New Pen(Color.Black, 1)
            Dim penV As New Pen(Color.Blue, 1)
            penV.DashStyle = Drawing2D.DashStyle.DashDot
            penV.DashPattern = New Single() {20, 5, 2, 5}
            Dim ptinsert As New PointF(0, 0)
            Dim angle As Double = DegToRad(m_Angle)

            Dim PointD_D1 As PointF
            Dim PointD1_D As PointF

            ' Finds where the branch's two edges (y = ±D1/2) meet the circle. With D = 100 and D1
            ' = 60: r = 50, r1 = 30, asin(0.6) ≈ 36.87°, and x = 50·cos = 40. The points are (40,
            ' -30) and (40, 30), and 40² + 30² = 50². With equal diameters the edges meet at x =
            ' 0.
            If m_D = m_D1 Then
                PointD_D1 = New PointF(0, rayon1 * -1)
                PointD1_D = New PointF(0, rayon1)
            Else
                Dim angle_D_D1 As Double = Math.Asin(rayon1 / rayon)
                Dim degreangle_D_D1 As Double = GrFunctions.RadToDeg(angle_D_D1)
                Dim cos As Single = CSng(rayon * Math.Cos(angle_D_D1))
                PointD_D1 = New PointF(cos, rayon1 * -1)
                PointD1_D = New PointF(cos, rayon1)
            End If
            '------------------------------------------------

            'AXE--------------------------------------------
            Dim chm As New GraphicsPath
            ' Axis lines overshoot the figure by 10% of D. With D = 100 and X2 = 80, the
            ' horizontal line runs from -60 to 90 and the vertical one from -60 to 60, giving 150
            ' × 120 bounds. m_PtAxe keeps those model coordinates before transforming.
            Dim depass As Single = CSng(m_D * 0.1)

            If m_D > 0 Then
                With chm
                    .AddLine((depass + rayon) * -1, 0, CSng(depass + m_X2), 0)
                    .StartFigure()
                    .AddLine(0, (depass + rayon) * -1, 0, depass + rayon)
                    m_PtAxe = .PathPoints
                    ' Scale first, then centre the scaled bounds. Both matrices are reused
                    ' unchanged for the contour and the circle, so those shapes line up with the
                    ' axis; only the axis decides the fit.
                    mtxscale = GetMtxScale(.GetBounds)
                    .Transform(mtxscale)
                    mtxreturn = GetMtxMove(.GetBounds)
                    .Transform(mtxreturn)
                End With
                e.Graphics.DrawPath(penV, chm)
            End If
            '----------------------------------------------

            Dim ChmBx As RectangleF = chm.GetBounds
            '-------

            'CONTOUR----------------------------------------
            Dim chm1 As New GraphicsPath
            Dim pt1(3) As PointF
            Dim pt2() As PointF = Nothing
            Dim x As Single = CSng(m_X2)
            If m_D > 0 Then
                ' With index 0, X2 is measured along the angle and only its horizontal projection
                ' is drawn: X2 = 80 at 30° gives x ≈ 69.28. The branch edges themselves stay
                ' horizontal; the angle only changes their length.
                If m_OptX2Angle = 0 Then
                    x = CSng(Math.Cos(angle) * m_X2)
                    pt1(0) = PointD_D1
                    pt1(1) = New PointF(x, rayon1 * -1)
                    pt1(2) = New PointF(x, rayon1)
                    pt1(3) = PointD1_D
                Else
                    pt1(0) = PointD_D1
                    pt1(1) = New PointF(x, rayon1 * -1)
                    pt1(2) = New PointF(x, rayon1)
                    pt1(3) = PointD1_D
                End If
                m_PtContour = pt1
                With chm1
                    ' Closed: one polyline through the four points, so the end segment at x is
                    ' also drawn. Open: only the two edge lines, as separate figures.
                    If m_OptFermé Then
                        .AddLines(pt1)
                    Else
                        .AddLine(pt1(0), pt1(1))
                        .StartFigure()
                        .AddLine(pt1(2), pt1(3))
                    End If
                    .Transform(mtxscale)
                    .Transform(mtxreturn)
                    ' In both layouts the third path point is the lower end of the branch
                    ' (pt1(2)), which anchors the D1 dimension.
                    pt2 = .PathPoints
                End With
            End If
            '----------------------------------------------
            Dim chm2 As New GraphicsPath
            Dim ptEgt() As PointF = Nothing
            If m_D > 0 Then
                ' Full circle of diameter D centred on the origin. Points 9 and 3 of its Bézier
                ' approximation are used below as anchors for the D and X2 dimensions.
                Dim RectArc As New RectangleF(-rayon, -rayon, CSng(m_D), CSng(m_D))
                chm2.AddArc(RectArc, 0.0F, 360.0F)
                chm2.Transform(mtxscale)
                chm2.Transform(mtxreturn)
                ptEgt = chm2.PathPoints
            End If

            ' Circle and contour are merged so they are stroked together with the 2 px pen.
            Dim chm3 As New GraphicsPath
            chm3.AddPath(chm2, True)
            chm3.AddPath(chm1, True)

            e.Graphics.DrawPath(penaxe, chm3)
            '-----------------------------------------------
            'Repéres-------------------------------------------
            Dim chmmarque As GraphicsPath
            ' The marker stays at the model origin. Only the move matrix is applied because
            ' scaling leaves the origin fixed, so it lands on the figure's origin at a constant
            ' size. It is red when ChkMarques is checked, gray otherwise.
            chmmarque = GrFunctions.SetMarque(10, ptinsert, 3, 0)
            m_PtInsert = ptinsert
            chmmarque.Transform(mtxreturn)
            If ChkMarques.Checked = True Then
                e.Graphics.DrawPath(Pens.Red, chmmarque)
            Else
                e.Graphics.DrawPath(Pens.Gray, chmmarque)
            End If

            'cote diam-------------------------------------------
            Dim cotD_D As CsCote
            ' Dimension for D, anchored on the circle. The label Lbld is placed at the middle of
            ' the dimension line, raised 3 px.
            cotD_D = New CsCote(CSng(m_D * m_Scale), 10, CSng(rayon * m_Scale + 50), 10, ptEgt(9), 90, Nothing)
            With cotD_D
                e.Graphics.DrawPath(penline, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                Lbld.Location = GetTxtPoint(.MiddleLcote, 0, -3)
            End With
            'Cote diam1-------
            Dim cotD1_D1 As CsCote
            ' D1 dimension on the branch end; Lbld1 is placed at its midpoint.
            cotD1_D1 = New CsCote(CSng(m_D1 * m_Scale), 10, 30, 10, pt2(2), -90, Nothing)
            With cotD1_D1
                e.Graphics.DrawPath(penline, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                Lbld1.Location = Point.Round(cotD1_D1.MiddleLcote)
            End With
            'Cote x2-----
            Dim cotx2 As CsCote
            ' The X2 dimension shows x, so it is the projected length when the angle option is
            ' active. It is anchored on the circle, with an extension line from 10 px below the
            ' branch end to the dimension's second arrow point.
            cotx2 = New CsCote(CSng(x * m_Scale), 10, 50, 10, ptEgt(3), 0, Nothing)
            With cotx2
                e.Graphics.DrawPath(penline, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)

                e.Graphics.DrawLine(penline, pt2(2).X, pt2(2).Y + (10), .PtFl2.X, .PtFl2.Y)

                ' The label names the angle only when X2 is projected, and is shifted left to fit
                ' the longer text.
                If m_OptX2Angle = 0 Then
                    LblX2.Text = "X2" & vbCrLf & ">° " & m_Angle.ToString()
                    LblX2.Location = GetTxtPoint(.MiddleLcote, -11, -3)
                Else
                    LblX2.Text = "X2"
                    LblX2.Location = GetTxtPoint(.MiddleLcote, 0, -2)
                End If
            End With
            penaxe.Dispose()
            penline.Dispose()
            penV.Dispose()
        Else
            ' When the values fail CtrlArguments nothing is drawn and the error label is shown.
            Me.LblError.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Offsets a float point and rounds it to a control location: (100.4, 20.2) with offsets (0,
    ''' -3) gives (100, 17).
    ''' </summary>
    Private Function GetTxtPoint(Pt As PointF, offsetx As Single, offsety As Single) As Point
        Dim x As Integer = CInt(Pt.X + offsetx)
        Dim y As Integer = CInt(Pt.Y + offsety)
        Return New Point(x, y)
    End Function

    ''' <summary>
    ''' Translation that centres the given bounds in the picture box. For a 600 × 400 box and bounds
    ''' at left 10, top 20, size 300 × 200: dx = -10 + 150 = 140 and dy = -20 + 100 = 80. It expects
    ''' bounds that are already scaled.
    ''' </summary>
    Private Function GetMtxMove(FigBound As RectangleF) As Matrix
        Dim PicWidth As Single = CSng(PictureBox.Width)
        Dim PicHeight As Single = CSng(PictureBox.Height)
        Dim FigWidth As Single = FigBound.Width
        Dim FigHeight As Single = FigBound.Height

        Dim mtx As New Matrix

        mtx.Translate(((FigBound.Left * -1) + ((PicWidth - FigWidth) / 2)),
                   (FigBound.Top * -1) + ((PicHeight - FigHeight) / 2))

        Return mtx
    End Function

    ''' <summary>
    ''' Uniform scale fitting the bounds in the picture box less a 150 px margin. Side effect:
    ''' m_Scale holds the chosen factor. It first fits the side with less spare room, then shrinks
    ''' if the other side overflows. For a 650 × 450 box (500 × 300 usable) and 150 × 120 bounds:
    ''' sp1 = 350 &gt;= sp2 = 180, so scale = 300/120 = 2.5, and 150 × 2.5 = 375 still fits 500.
    ''' </summary>
    Private Function GetMtxScale(cBounds As RectangleF) As Matrix
        Dim cBoundsWidth As Single = Math.Abs(cBounds.Width)
        Dim cBoundsHeight As Single = Math.Abs(cBounds.Height)

        Dim PicWidth As Single = PictureBox.Width - 150
        Dim PicHeight As Single = PictureBox.Height - 150
        Dim sp1 As Single = PicWidth - cBoundsWidth
        Dim sp2 As Single = PicHeight - cBoundsHeight
        Dim mtx As New Matrix
        Try
            If sp1 >= sp2 Then
                m_Scale = PicHeight / cBoundsHeight
                If cBoundsWidth * m_Scale > PicWidth Then m_Scale = PicWidth / cBoundsWidth
            Else
                m_Scale = PicWidth / cBoundsWidth
                If cBoundsHeight * m_Scale > PicHeight Then m_Scale = PicHeight / cBoundsHeight
            End If
        Catch ex As Exception
            m_Scale = 1
        End Try
        mtx.Scale(m_Scale, m_Scale)

        Return mtx
    End Function

    ''' <summary>
    ''' The navigator add/delete buttons and the value buttons are enabled only on a real data row,
    ''' not on the grid's add row or filter row.
    ''' </summary>
    Private Sub GridCotes_AfterRowActivate(sender As Object, e As EventArgs) Handles GridCotes.AfterRowActivate
        Dim RowTmp As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow

        If Not RowTmp.IsAddRow And Not RowTmp.IsFilterRow Then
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

    Private Sub GridCotes_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) Handles GridCotes.AfterRowFilterChanged
        If e.Column.Key = "Catégorie" Then

        End If
    End Sub

    ''' <summary>
    ''' Layout for the dimensions grid: band 0 is set up by GridCotesInitBand_0, with caption,
    ''' immediate scrolling to the last item, the last column stretched to fill and a single band.
    ''' Any failure is reported in a message box instead of being thrown.
    ''' </summary>
    Private Sub GridCotes_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCotes.InitializeLayout
        Try

            GridCotesInitBand_0(e.Layout.Bands(0))

            Me.GridCotes.Text = "Cotes Embranchements"

            e.Layout.CaptionVisible = Infragistics.Win.DefaultableBoolean.True

            e.Layout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
            e.Layout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem

            e.Layout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn

            e.Layout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand


        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initialisation du Grid" & vbCrLf & ex.Message, "InitializeLayout", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Class
