' Lets the user edit the dimensions of a drawn part (angle, height, two diameters, offsets X1, X2,
' X3 and an axis scale) and redraws it in a PictureBox. Entries are checked in OnValidated, stored
' into the m_ fields in Validated, then pushed back to every control by SetValues. Three flags
' (m_ChpValidatedEvent, m_TbValueChanged, m_OptSetAValueChanged) stop the text boxes, track bar
' and option sets from re-triggering one another's handlers. Painting calls Draw, which first
' checks and reconciles the fields in CtrlArguments. It then scales the outline to the PictureBox,
' centres it, and draws the axes, a marker and five dimension lines with the same matrices.
Option Compare Text

Imports System.Drawing.Drawing2D

Imports MelviBex.StrFunctions

Partial Public Class CFEmbranchement
    Inherits System.Windows.Forms.Form

#Region " Definition des Variables "

#End Region

#Region " Procedures Generales "

    ''' <summary>
    ''' Copies the fields into the controls while m_ChpValidatedEvent is True, so the TrackBar
    ''' ValueChanged handler ignores this change. The track bar holds the angle in tenths of a
    ''' degree, so 12.5 becomes 125.
    ''' </summary>
    Private Sub SetValues()

        m_ChpValidatedEvent = True
        ChpAngle.Text = m_Angle.ToString()
        TrackBar.Value = m_Angle * 10
        ChpHauteur.Text = m_H0.ToString()
        ChpDiamètre.Text = m_D.ToString()
        ChpDiamètre1.Text = m_D1.ToString()
        ChpX1.Text = m_X1.ToString()
        ChpX2.Text = m_X2.ToString()
        ChpX3.Text = m_X3.ToString()
        ChpScaleAxe.Text = m_EchTlAxe.ToString()

        ChkBlock.Checked = m_OptBloc
        ChkMarques.Checked = m_OptMarques

        ' Index 1 means closed (m_OptFermé True) and index 0 means open, the same mapping
        ' GetValues reads back.
        If m_OptFermé Then
            OptSetAspect.CheckedIndex = 1
        Else
            OptSetAspect.CheckedIndex = 0
        End If

        PictureBox.Refresh()

        m_ChpValidatedEvent = False

    End Sub

    ''' <summary>
    ''' Reads back only the scale and the options; the dimension fields are stored by Chp_Validated
    ''' instead. CDbl throws if the scale text is not numeric.
    ''' </summary>
    Private Sub GetValues()

        m_EchTlAxe = CDbl(ChpScaleAxe.Text)

        m_OptBloc = ChkBlock.Checked
        m_OptMarques = ChkMarques.Checked

        If OptSetAspect.CheckedIndex = 0 Then
            m_OptFermé = False
        Else
            m_OptFermé = True
        End If

    End Sub

#End Region

#Region " Ctrls TextBox "

    Private Sub ChpDiamètre_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChpDiamètre.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves focus to the control after ChpAngle in tab order, wrapping around at
                ' the end.
                SelectNextControl(ChpAngle, True, True, False, True)
        End Select

    End Sub

    ''' <summary>
    ''' Checks a single entry. The angle must lie within -45 to 45 inclusive, and every other field
    ''' must be above 0. Then cross-field rules apply: height must equal X1 + X3, and D1 may not
    ''' exceed D. Setting e.Cancel marks the entry as rejected.
    ''' </summary>
    Private Sub Chp_OnValidated(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ChpAngle.OnValidated, ChpDiamètre.OnValidated, ChpDiamètre1.OnValidated, ChpHauteur.OnValidated, ChpX1.OnValidated, ChpX2.OnValidated, ChpX3.OnValidated, ChpScaleAxe.OnValidated

        Dim ChpTextBoxPlus As GaldaNex.TextBoxPlus = sender
        Dim Value As Double

        Try

            ' Non-numeric or empty text throws here and is caught below, which rejects the entry.
            Value = Convert.ToDouble(ChpTextBoxPlus.Text)

            If ChpTextBoxPlus.Name = "ChpAngle" Then
                If Value < -45 Then
                    MessageBox.Show("Valeur négative trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
                If Value > 45 Then
                    MessageBox.Show("Valeur positive trop Grande !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            Else
                If Value <= 0 Then
                    MessageBox.Show("Valeur négative ou 0 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If


            If e.Cancel = False Then
                Select Case ChpTextBoxPlus.Name

                    Case "ChpHauteur"
                        ' Example: X1 = 30 and X3 = 20 allow only a height of 50; entering 60 is
                        ' refused.
                        If Value <> m_X1 + m_X3 Then
                            MessageBox.Show("Cette valeur doit être égal à <X1 + X3> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If

                    Case "ChpX1"
                        ' Editing X1 recomputes m_H0 before Chp_Validated stores the new X1. For
                        ' example, X3 = 20 and a new X1 of 35 give m_H0 = 55. The height box shows
                        ' it once SetValues runs.
                        If Value + m_X3 <> m_H0 Then
                            m_H0 = Value + m_X3
                        End If

                    Case "ChpX3"
                        If Value + m_X1 <> m_H0 Then
                            m_H0 = Value + m_X1
                        End If

                    Case "ChpDiamètre1"
                        ' Compared against the stored m_D, so D and D1 can only be changed in an
                        ' order that keeps D1 <= D.
                        If Value > m_D Then
                            MessageBox.Show("Cette valeur doit être plus petite ou égal à D !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            e.Cancel = True
                        End If

                    Case "ChpDiamètre"
                        If Value < m_D1 Then
                            MessageBox.Show("Cette valeur doit être plus grande ou égal à D1 !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    ''' Stores the accepted value in its field. m_ChpValidatedEvent is raised first so the
    ''' programmatic TrackBar change does not rewrite m_Angle.
    ''' </summary>
    Private Sub Chp_Validated(sender As Object, e As System.EventArgs) Handles _
              ChpAngle.Validated, ChpDiamètre.Validated, ChpDiamètre1.Validated _
            , ChpHauteur.Validated, ChpX1.Validated, ChpX2.Validated, ChpX3.Validated, ChpScaleAxe.Validated

        Dim ChpTextBoxPlus As GaldaNex.TextBoxPlus = sender
        Dim Value As Double

        m_ChpValidatedEvent = True

        Try

            Value = Convert.ToDouble(ChpTextBoxPlus.Text)

            Select Case ChpTextBoxPlus.Name

                Case "ChpAngle"
                    m_Angle = Value
                    ' Tenths of a degree, matching SetValues.
                    TrackBar.Value = Value * 10

                Case "ChpDiamètre"
                    m_D = Value

                Case "ChpDiamètre1"
                    m_D1 = Value

                Case "ChpHauteur"
                    m_H0 = Value

                Case "ChpX1"
                    m_X1 = Value

                Case "ChpX2"
                    m_X2 = Value

                Case "ChpX3"
                    m_X3 = Value

                Case "ChpScaleAxe"
                    m_EchTlAxe = Value
            End Select

            ' Re-syncs every control, including a height recomputed by the X1/X3 rule. SetValues
            ' clears m_ChpValidatedEvent itself on exit.
            SetValues()
            PictureBox.Refresh()

        Catch ex As Exception
            MessageBox.Show("Erreur :" & vbCrLf & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        m_ChpValidatedEvent = False

    End Sub

#End Region

#Region " Ctrls Rotation de l'appareil "

    ''' <summary>
    ''' Example: 45 gives 45/180·π ≈ 0.785.
    ''' </summary>
    Private Function DegToRad(Value As Double) As Double
        Return (Value / 180) * Math.PI
    End Function

    Private Sub UltraTrackBar1_ValueChanged(sender As Object, e As System.EventArgs) Handles TrackBar.ValueChanged

        ' Acts only on user moves of the track bar, not on changes made by SetValues or by the
        ' angle presets. For example, a value of 125 sets the angle to 12.5.
        If m_ChpValidatedEvent = False And m_OptSetAValueChanged = False Then
            ' Keeps the option-set handler from applying a preset when OptSetAngle is switched to
            ' index 0 below.
            m_TbValueChanged = True

            OptSetAngle.CheckedIndex = 0
            m_Angle = TrackBar.Value / 10
            ChpAngle.Text = m_Angle.ToString()
            PictureBox.Refresh()

            m_TbValueChanged = False
        End If

    End Sub

    ''' <summary>
    ''' OptSetAngle presets are index 1 = 45°, 2 = 0° and 3 = -45°; index 0 keeps the current angle.
    ''' For OptSetAspect only the repaint happens.
    ''' </summary>
    Private Sub OptSetAspect_ValueChanged(sender As Object, e As System.EventArgs) Handles OptSetAngle.ValueChanged, OptSetAspect.ValueChanged

        Dim Optionset As Infragistics.Win.UltraWinEditors.UltraOptionSet = sender

        If m_TbValueChanged = False Then

            Select Case Optionset.Name

                Case "OptSetAngle"
                    ' SetValues moves the track bar, and this flag stops that handler from
                    ' overwriting the preset angle.
                    m_OptSetAValueChanged = True

                    Select Case Optionset.CheckedIndex
                        Case 1
                            m_Angle = 45
                        Case 2
                            m_Angle = 0
                        Case 3
                            m_Angle = -45
                        Case 0
                    End Select
                    SetValues()

                    m_OptSetAValueChanged = False

                Case "OptSetCentrage"
                    If Optionset.CheckedIndex = 0 Then
                        m_OptCentreExt = False
                    Else
                        m_OptCentreExt = True
                    End If

            End Select

            PictureBox.Refresh()
        End If

    End Sub


#End Region

#Region " Ctrls Autres "

    Private Sub Tab_ActiveTabChanged(sender As Object, e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles Tab.ActiveTabChanged

        ' On showing the Values tab, highlights the active row, or the first row if none is
        ' active.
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

    Private Sub ChkMarques_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkMarques.CheckedChanged
        PictureBox.Refresh()
    End Sub

#End Region

#Region " Dessin de l'Axe "

    ''' <summary>
    ''' All drawing is done in Draw on each repaint.
    ''' </summary>
    Private Sub PictureBox_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox.Paint
        Draw(e)
    End Sub

    ''' <summary>
    ''' Returns False, so Draw shows only LblError, when any size is &lt;= 0, the angle is outside
    ''' ±45, D &lt; D1 or X2 &lt;= D/2. For example, D = 100 needs X2 &gt; 50. When height differs
    ''' from X1 + X3, m_PickButton decides the outcome and the fields are changed during painting.
    ''' </summary>
    Private Function CtrlArguments() As Boolean

        CtrlArguments = True

        If m_H0 <= 0 Or m_D <= 0 Or m_D1 <= 0 _
        Or m_X1 <= 0 Or m_X2 <= 0 Or m_X3 <= 0 Then
            CtrlArguments = False
        End If

        If CtrlArguments _
        AndAlso (m_Angle > 45 Or m_Angle < -45) Then
            CtrlArguments = False
        End If

        If CtrlArguments _
        AndAlso (m_D < m_D1 Or m_X2 <= m_D / 2) Then
            CtrlArguments = False
        End If

        ' X1 or X3 picked: height becomes X1 + X3. Height picked: X1 becomes H0 - X3, so H0 = 60
        ' and X3 = 20 give X1 = 40. None picked fails; X2 picked accepts the mismatch.
        If CtrlArguments AndAlso m_H0 <> m_X1 + m_X3 Then

            Select Case m_PickButton

                Case PkeButton.X2

                Case PkeButton.None
                    CtrlArguments = False

                Case PkeButton.X1
                    m_H0 = m_X1 + m_X3

                Case PkeButton.X3
                    m_H0 = m_X1 + m_X3

                Case PkeButton.Hauteur
                    m_X1 = m_H0 - m_X3


            End Select

        End If

    End Function

    ''' <summary>
    ''' Builds the outline in model units with the origin at the crossing of the two axes and Y
    ''' pointing down, as on screen. PtX1 therefore lies X1 below the origin and PtX3 lies X3 above
    ''' it.
    ''' </summary>
    Public Sub Draw(e As PaintEventArgs)

        If CtrlArguments() Then
            LblError.Visible = False

            Dim Mtx_Scale As Drawing2D.Matrix
            Dim Mtx_Move As Matrix

            ' Only a starting value; GetMtxScale overwrites m_Scale. Every dimension length below
            ' is multiplied by it.
            m_Scale = 1

            Dim PenSolid As New Pen(Color.Black, 2)
            Dim PenRefl As New Pen(Color.Black, 1)
            Dim PenAxe As New Pen(Color.Blue, 1)
            PenAxe.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            PenAxe.DashPattern = New Single() {20, 5, 2, 5}

            Dim Origine As New PointF(0, 0)
            Dim AngleRad As Double = DegToRad(m_Angle)
            Dim HypTete As PointF
            Dim HypTeteMtrPerpendiculaire As Double
            Dim HypTeteMtrParallele As Double
            Dim PtHypTete1 As PointF
            Dim PtHypTete2 As PointF
            Dim PtX1 As PointF
            Dim PtX3 As PointF
            Dim PtXend As PointF
            Dim PtXrdius As PointF
            Dim PtContour(7) As PointF
            Dim Path As GraphicsPath
            Dim BoundRect As RectangleF

            ' Hypothénuse entre les deux têtes de la Bride <m_D>
            HypTete = New PointF(Origine.X + m_D / 2, Origine.Y - Math.Tan(AngleRad) * (m_D / 2))

            HypTeteMtrPerpendiculaire = (m_D / 2) / Math.Cos(AngleRad)

            ' Vertical half-height of the branch where it meets the vertical line x = D/2. For
            ' example, D1 = 40 at 45° gives 20 / 0.707 ≈ 28.3.
            HypTeteMtrParallele = (m_D1 / 2) / Math.Cos(AngleRad)


            PtHypTete1 = New PointF(HypTete.X, HypTete.Y + HypTeteMtrParallele)
            PtHypTete2 = New PointF(HypTete.X, HypTete.Y - HypTeteMtrParallele)

            ' Point sur l'axe <m_X1>
            PtX1 = New PointF(Origine.X, Origine.Y + m_X1)

            ' Point sur l'axe <m_X3>
            PtX3 = New PointF(Origine.X, Origine.Y - m_X3)

            ' Point sur l'axe <X2>
            PtXend = Origine
            ' End of the branch axis, X2 from the origin along the angle; Y is subtracted because
            ' screen Y points down. For example, X2 = 80 at 30° gives (69.3, -40).
            PtXrdius = New PointF(Origine.X + m_X2 * Math.Cos(AngleRad), Origine.Y - m_X2 * Math.Sin(AngleRad))

            m_PtAxe = New PointF() {PtX1, PtX3, PtXend, PtXrdius}


            ' Trace du Contour de l'appareil
            Dim ContourX0 As Single = Origine.X + m_D / 2
            ' Outline order: 0 and 1 are the bottom corners at y = X1, 2 and 3 the top corners H0
            ' higher, and 4 and 7 where the branch meets x = D/2. Points 5 and 6 are the
            ' branch-end corners, D1/2 either side of the axis end.
            Dim ContourY0 As Single = Origine.Y + m_X1
            PtContour(0) = New PointF(ContourX0, ContourY0)
            PtContour(1) = New PointF(ContourX0 - m_D, ContourY0)
            PtContour(2) = New PointF(PtContour(1).X, PtContour(1).Y - m_H0)
            PtContour(3) = New PointF(PtContour(2).X + m_D, PtContour(2).Y)
            PtContour(4) = PtHypTete2
            PtContour(5) = GrFunctions.PolarPoint(PtXrdius, m_Angle + 90, m_D1 / 2, False)
            PtContour(6) = GrFunctions.PolarPoint(PtXrdius, m_Angle - 90, m_D1 / 2, False)
            PtContour(7) = PtHypTete1
            ' Keeps the model-unit points; PathPoints later returns new arrays, so this array is
            ' not rescaled.
            m_PtContour = PtContour

            m_PtInsert = Origine
            Path = New GraphicsPath
            With Path

                .AddLines(PtContour)
                ' Closes the figure from point 7 back to point 0.
                .CloseFigure()

                BoundRect = .GetBounds()

                Dim Mtx_Move1 As New Matrix
                ' Moves the bounds' top-left to (0,0) so that scaling does not also shift the
                ' figure.
                Mtx_Move1.Translate(BoundRect.Left * -1, BoundRect.Top * -1)
                .Transform(Mtx_Move1)
                Mtx_Move1.Dispose()

                ' GetMtxScale also sets m_Scale as a side effect.
                Mtx_Scale = GetMtxScale(.GetBounds())
                .Transform(Mtx_Scale)

                PtContour = .PathPoints

                Dim Mtx_Move2 As New Matrix
                ' Puts the original origin back at (0,0) in scaled units. The left edge is -D/2
                ' because X2 > D/2 and |angle| <= 45 keep the branch on the right. The bottom edge
                ' minus X1·scale gives the origin's Y. Model points can therefore be drawn with
                ' Mtx_Scale followed by Mtx_Move.
                Mtx_Move2.Translate((m_D / 2 * m_Scale) * -1, (PtContour(1).Y - (m_X1 * m_Scale)) * -1)
                .Transform(Mtx_Move2)
                Mtx_Move2.Dispose()

                BoundRect = .GetBounds()

                ' Centres the scaled outline in the PictureBox.
                Mtx_Move = GetMtxMove(BoundRect)
                .Transform(Mtx_Move)

                PtContour = .PathPoints


                ' Open aspect leaves out the bottom edge 0-1, the top edge 2-3 and the branch end
                ' 5-6; closed draws the whole path. The choice is read from the control, not from
                ' m_OptFermé.
                If OptSetAspect.CheckedIndex = 0 Then
                    e.Graphics.DrawLine(PenSolid, PtContour(1), PtContour(2))
                    e.Graphics.DrawLine(PenSolid, PtContour(3), PtContour(4))
                    e.Graphics.DrawLine(PenSolid, PtContour(4), PtContour(5))
                    e.Graphics.DrawLine(PenSolid, PtContour(6), PtContour(7))
                    e.Graphics.DrawLine(PenSolid, PtContour(7), PtContour(0))
                    e.Graphics.DrawLine(PenSolid, PtContour(1), PtContour(2))
                Else
                    e.Graphics.DrawPath(PenSolid, Path)
                End If

            End With

            ' Dimensionnement du Rectangle qui comprend l'Appareil
            Path.Dispose()
            Path = New GraphicsPath
            Path.AddRectangle(BoundRect)
            Path.Transform(Mtx_Move)

            ' Trace de l'axe de l'appaeil
            Dim PtAxe As PointF()
            Path.Dispose()
            Path = New GraphicsPath
            ' Vertical axis from X1 to X3 plus the branch axis, as separate figures. PtAxe(2) is
            ' the origin and PtAxe(3) is the branch end.
            Path.AddLine(PtX1, PtX3)
            With Path
                .StartFigure()
                .AddLine(PtXend, PtXrdius)
                .Transform(Mtx_Scale)
                .Transform(Mtx_Move)
                PtAxe = .PathPoints
            End With

            e.Graphics.DrawPath(PenAxe, Path)

            ' Trace des Marques
            Dim GraphicPath As GraphicsPath

            ' The origin stays at (0,0) after scaling, so only the centring move is applied. The
            ' marker is red when marks are enabled and gray otherwise.
            GraphicPath = GrFunctions.SetMarque(10, Origine, 3, 0)
            GraphicPath.Transform(Mtx_Move)
            If ChkMarques.Checked Then
                e.Graphics.DrawPath(Pens.Red, GraphicPath)
            Else
                e.Graphics.DrawPath(Pens.Gray, GraphicPath)
            End If

            ' Trace de la Cote de la Hauteur <m_H0>
            Dim CsCote As New CsCote(m_H0 * m_Scale, 10, 50, 10, PtContour(2), 90, Nothing)
            ' Anchored at the top-left corner (point 2) at 90°; lengths are in scaled pixels.
            With CsCote
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblH.Location = GetTxtPoint(CsCote.MiddleLcote, -2, -5)
            End With

            ' Trace de la Cote du Décalage par rapport au Plan de la Bride <m_X1>
            CsCote = New CsCote(m_X1 * m_Scale, 10, 25, 10, New PointF(PtContour(2).X, PtContour(2).Y + m_X3 * m_Scale), 90, Nothing)
            ' Starts X3 below the top-left corner, at the origin's height, so the X1 and X3
            ' dimensions together span H0.
            With CsCote
                .Fl1Style = FlStyle.Dot
                .Fl2Style = FlStyle.Arrow
                .DotSize = 5
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblX1.Location = GetTxtPoint(CsCote.MiddleLcote, -5, -5)
            End With

            ' Trace de la Cote du Décalage par rapport au Nez <m_X3>
            CsCote = New CsCote(m_X3 * m_Scale, 10, 25, 10, PtContour(2), 90, Nothing)
            With CsCote
                .Fl1Style = FlStyle.Arrow
                .Fl2Style = FlStyle.Dot
                .DotSize = 5
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblX3.Location = GetTxtPoint(CsCote.MiddleLcote, -5, -5)
            End With

            ' Trace de la Cote du Diamètre Extérieur de la Bride <m_D>
            CsCote = New CsCote(m_D * m_Scale, 10, 50, 10, PtContour(1), 0, Nothing)
            ' Measured along the bottom edge from point 1.
            With CsCote
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblD.Location = GetTxtPoint(CsCote.MiddleLcote, 0, -3)
            End With


            ' Trace de la Cote du Diamètre Intérieur de la Bride <m_D1>
            Dim mtxCs As New Matrix
            ' Rotated by -m_Angle about point 6 so the D1 dimension lies along the branch end.
            mtxCs.RotateAt(m_Angle * -1, PtContour(6))
            CsCote = New CsCote(m_D1 * m_Scale, 10, 30, 10, PtContour(6), -90, mtxCs)
            With CsCote
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                Lbld1.Location = Point.Round(CsCote.MiddleLcote)
            End With

            ' Trace de la Cote du Centre Radius <m_X2>
            mtxCs.Dispose()
            mtxCs = New Matrix
            ' Rotated about the axis origin and offset by D1·scale + 10 so it clears the branch.
            mtxCs.RotateAt(m_Angle * -1, PtAxe(2))
            Dim DecToAxe As Single = m_D1 * m_Scale + 10
            CsCote = New CsCote(m_X2 * m_Scale, 10, DecToAxe, 10, PtAxe(2), 0, mtxCs)
            With CsCote
                e.Graphics.DrawPath(PenRefl, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblX2.Location = Point.Round(CsCote.MiddleLcote)
            End With

            ' Only the pens and matrices created here are disposed; the shared Pens and Brushes
            ' are not.
            mtxCs.Dispose()
            Mtx_Move.Dispose()
            Mtx_Scale.Dispose()
            Path.Dispose()
            GraphicPath.Dispose()
            PenSolid.Dispose()
            PenRefl.Dispose()
            PenAxe.Dispose()

        Else
            LblError.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Adds the offsets, and the Single values are converted to Integer on assignment. For example,
    ''' (100.6, 50.2) with -5, -5 gives (96, 45).
    ''' </summary>
    Private Function GetTxtPoint(Pt As PointF, offsetx As Single, offsety As Single) As System.Drawing.Point

        Dim pt_x As Integer
        Dim pt_y As Integer

        pt_x = Pt.X + offsetx
        pt_y = Pt.Y + offsety

        Return New System.Drawing.Point(pt_x, pt_y)

    End Function

    Private Function GetMtxMove(FigBound As RectangleF) As Drawing2D.Matrix
        Dim PictureWidth As Single = PictureBox.Width
        Dim PictureHeight As Single = PictureBox.Height
        Dim FigWidth As Single = FigBound.Width
        Dim FigHeight As Single = FigBound.Height
        Dim mtx As Matrix

        mtx = New Matrix
        ' Translation that leaves equal space on each side. A 600-px-wide box with a 400-wide
        ' figure at Left 20 gives tx = -20 + 100 = 80.
        mtx.Translate(FigBound.Left * -1 + (PictureWidth - FigWidth) / 2, FigBound.Top * -1 + (PictureHeight - FigHeight) / 2)

        Return mtx
    End Function

    ''' <summary>
    ''' Fits the figure into the PictureBox less a 150-px margin, keeping the aspect ratio. It
    ''' scales on the axis with less spare room, then shrinks if the other axis overflows. Example:
    ''' box 650×450 gives 500×300, and a figure of 200×100 gives diffs of 300 and 200. Scale is
    ''' 300/100 = 3, but 600 &gt; 500, so it becomes 500/200 = 2.5.
    ''' </summary>
    Private Function GetMtxScale(cBounds As RectangleF) As Drawing2D.Matrix
        Dim mtx As New Matrix
        Dim FigWidth As Single
        Dim FigHeigth As Single
        Dim PictureWidth As Single
        Dim PictureHeight As Single
        Dim WidthDiff As Single
        Dim HeigthDiff As Single

        FigWidth = Math.Abs(cBounds.Width)
        FigHeigth = Math.Abs(cBounds.Height)
        PictureWidth = PictureBox.Width - 150
        PictureHeight = PictureBox.Height - 150

        WidthDiff = PictureWidth - FigWidth
        HeigthDiff = PictureHeight - FigHeigth

        Try

            If WidthDiff >= HeigthDiff Then

                ' Réduction sur Height

                ' Déterminer le Scale
                m_Scale = PictureHeight / FigHeigth

                ' La Largeur ne rentre pas dans la PictureBox avant Transformation
                If (FigWidth * m_Scale) > PictureWidth Then
                    m_Scale = PictureWidth / FigWidth
                End If

            Else
                ' Réduction sur Width

                ' Déterminer le Scale
                m_Scale = PictureWidth / FigWidth

                ' La Hauteur ne rentre pas dans la PictureBox avant Transformation
                If (FigHeigth * m_Scale) > PictureHeight Then
                    m_Scale = PictureHeight / FigHeigth
                End If

            End If

        Catch ex As Exception
            ' Falls back to no scaling if the computation throws.
            m_Scale = 1

        End Try

        mtx.Scale(m_Scale, m_Scale)

        Return mtx

    End Function


#End Region

#Region " Ctrls Cotes "

    Private Sub GridCotes_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCotes.AfterRowActivate

        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow

        ' Enables the navigator and value buttons only on ordinary data rows, not on the add-row
        ' or filter-row.
        If Not row.IsAddRow And Not row.IsFilterRow Then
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

    Private Sub GridCotes_AfterRowFilterChanged(sender As Object, e As Infragistics.Win.UltraWinGrid.AfterRowFilterChangedEventArgs) _
    Handles GridCotes.AfterRowFilterChanged

        If e.Column.Key = "Catégorie" Then

        End If

    End Sub

    Private Sub GridCotes_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles GridCotes.InitializeLayout

        Try
            ' Band 0 is set up by GridCotesInitBand_0, and the grid is shown as a single band with
            ' a caption.
            GridCotesInitBand_0(e.Layout.Bands(0))

            GridCotes.Text = "Cotes Embranchements"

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
