' Loads the form's size fields from an item, reads edited values back from the text boxes, and
' paints a preview of the selected type on DrawPanel. GetEditValues fills the fields and seeds the
' held values for every type family. ValidateValues later rescales the typed sizes, updates only
' the current family's held values and repaints. DrawGraphique picks the shape from m_TypeSIA and
' draws it directly with Graphics objects from CreateGraphics, which a repaint of the panel wipes
' out. Option Compare Text makes every Select Case on the type and style strings case-insensitive.
Option Compare Text

#If nanoCADVers <> "21.0" Then
Imports System.Drawing.Drawing2D
#End If

Partial Public Class CFAcPercement
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Divides each typed size by m_ScaleFactor, so 300 typed with a factor of 10 becomes 30. The
    ''' text must be numeric, because CDbl throws otherwise. Only the held values of the current
    ''' family change, so sizes kept for another family stay as they were.
    ''' </summary>
    Private Sub ValidateValues()

        m_Longueur = CDbl(ChpLongueur.Text) / m_ScaleFactor
        m_Largeur = CDbl(ChpLargeur.Text) / m_ScaleFactor
        m_Hauteur = CDbl(ChpHauteur.Text) / m_ScaleFactor

        ' The height box doubles as the diameter; only the PBOX cases replace it below.
        m_Diametre = m_Hauteur

        Select Case m_TypeSIA

            Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                m_HldLongueur = m_Longueur
                m_HldLargeur = m_Largeur
                m_HldHauteur = m_Hauteur


            Case "TM", "TD", "TS", "TF"
                m_HldDiamTM = m_Hauteur

            Case "TP"
                m_HldLongueurTM = m_Longueur
                m_HldDiamTM = m_Hauteur

            Case "PBOX_H"
                ' For PBOX types the diameter comes from the CbPbox selection, so the typed height
                ' is not used as the diameter here.
                m_Diametre = CDbl(CbPbox.Value)
                m_HldDiamPbox = m_Diametre
            Case "PBOX_V"
                m_HldLongueurPbox = m_Longueur
                m_Diametre = CDbl(CbPbox.Value)
                m_HldDiamPbox = m_Diametre


        End Select

        ' Refresh repaints the panel first and so erases the old preview, because DrawGraphique
        ' paints straight onto the panel and would otherwise draw over the previous shape.
        DrawPanel.Refresh()
        DrawGraphique()
        SetGenreDim()
    End Sub


    ''' <summary>
    ''' Returns the absolute value of a numeric input, or DefautValue when the input is zero, not
    ''' numeric or fails to convert. For example, "-25" gives 25, while "0" and "abc" both give the
    ''' default, so the result is never zero unless the default is.
    ''' </summary>
    Private Function CtrlValeurs(Value As Object, DefautValue As Double) As Double
        Try
            If IsNumeric(Value) Then

                Dim Valeur As Double = Math.Abs(CDbl(Value))

                If Valeur = 0 Then
                    CtrlValeurs = DefautValue
                Else
                    CtrlValeurs = Valeur
                End If
            Else

                CtrlValeurs = DefautValue
            End If
        Catch ex As Exception
            CtrlValeurs = DefautValue
        End Try
    End Function

    ''' <summary>
    ''' Maps the item's type to horizontal or vertical, selects the matching tab, then loads the
    ''' sizes and copies the form's current option controls into the fields. An unknown TypeSIA
    ''' matches no case and leaves m_TypePer and the sizes as they were.
    ''' </summary>
    Private Sub GetEditValues()
        With m_PerInfosItem

            Select Case .TypeSIA
                Case "OD", "ED", "OS", "ES", "OF", "EF"

                    m_TypePer = TypePer.Horizontal
                Case "OP", "EP"

                    m_TypePer = TypePer.Vertical

                Case "TM", "TD", "TS", "TF"

                    m_TypePer = TypePer.Horizontal

                Case "TP"

                    m_TypePer = TypePer.Vertical

                Case "PBOX_H"

                    m_TypePer = TypePer.Horizontal

                Case "PBOX_V"

                    m_TypePer = TypePer.Vertical
            End Select

            Select Case m_TypePer
                Case TypePer.Vertical

                    ' Tab 1 holds the vertical types and tab 0 the horizontal ones.
                    TabType.Tabs(1).Selected = True
                Case TypePer.Horizontal

                    TabType.Tabs(0).Selected = True
            End Select

            ' Sizes a family does not use are set to 0. PBOX_H gets a fixed 200 by 200 and PBOX_V
            ' a fixed width of 200. This matches the 200 reference length that the PBOX_V preview
            ' scales against.
            Select Case .TypeSIA
                Case "OD", "ED", "OS", "ES", "OF", "EF", "OP", "EP"
                    m_Longueur = .Longueur
                    m_Largeur = .Largeur
                    m_Hauteur = .Hauteur
                    m_Diametre = 0
                Case "TM", "TD", "TS", "TF"
                    m_Longueur = 0
                    m_Largeur = 0
                    m_Hauteur = 0
                    m_Diametre = .Diamètre
                Case "TP"
                    m_Longueur = .Longueur
                    m_Largeur = 0
                    m_Hauteur = 0
                    m_Diametre = .Diamètre
                Case "PBOX_H"
                    m_Longueur = 200
                    m_Largeur = 200
                    m_Hauteur = 0
                    m_Diametre = .Diamètre
                Case "PBOX_V"
                    m_Longueur = .Longueur
                    m_Largeur = 200
                    m_Hauteur = 0
                    m_Diametre = .Diamètre
            End Select

            ' All held sets start from the same loaded values, so switching to another family
            ' starts from the item's sizes.
            m_HldLongueur = m_Longueur
            m_HldLargeur = m_Largeur
            m_HldHauteur = m_Hauteur

            m_HldDiamPbox = m_Diametre
            m_HldLongueurPbox = m_Longueur

            m_HldDiamTM = m_Diametre
            m_HldLongueurTM = m_Longueur

            SetTypeStyle()

            ' These reflect the controls as they are at this moment, not the item, so the controls
            ' must already be set when this runs.
            m_OptSIA = OptSIA.Checked
            m_OptColor = OptColor.Checked
            m_EtiScale = CDbl(ChpEtiScale.Text)

            m_OptTypeH = OptTypeSIA_H.CheckedIndex
            m_OptTypeV = OptTypeSIA_V.CheckedIndex

            m_TabTypeIndex = TabType.SelectedTab.Index


            m_CbPboxIndex = CbPbox.SelectedIndex

            m_Genre = .Genre
            m_GenreDim = .GenreDimension
            m_RefSolValue = .RefSolValue
            m_RefSolText = .RefSolTexte
            m_PrefixRefSol = .PrefixRefSol
            m_StyleTMIndex = CbTMStyle.SelectedIndex
        End With
    End Sub

    ''' <summary>
    ''' Starts from the centre point, so the centre is returned when no button is checked. If
    ''' several are checked, the last matching test wins.
    ''' </summary>
    Private Function GetInsPoint() As CsAcPercement.PtInsertPoint
        Dim rPoint As CsAcPercement.PtInsertPoint
        rPoint = CsAcPercement.PtInsertPoint.PtCentre

        If OptCE.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtCentre
        If OptBG.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtBasGauche
        If OptMG.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtMillieuGauche
        If OptHG.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtHautGauche
        If OptMH.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtMilieuHaut
        If OptHD.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtHautDroite
        If OptMD.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtMillieuDroite
        If OptBD.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtBasDroite
        If OptMB.Checked Then rPoint = CsAcPercement.PtInsertPoint.PtMilieuBas

        GetInsPoint = rPoint
    End Function

    ''' <summary>
    ''' Inverse of GetInsPoint. A value outside the nine cases checks no button and leaves the
    ''' current choice.
    ''' </summary>
    Private Sub SetInsPoint()
        Select Case m_InsertPoint
            Case CsAcPercement.PtInsertPoint.PtCentre
                OptCE.Checked = True

            Case CsAcPercement.PtInsertPoint.PtBasGauche
                OptBG.Checked = True

            Case CsAcPercement.PtInsertPoint.PtMilieuBas
                OptMB.Checked = True

            Case CsAcPercement.PtInsertPoint.PtBasDroite
                OptBD.Checked = True

            Case CsAcPercement.PtInsertPoint.PtHautGauche
                OptHG.Checked = True

            Case CsAcPercement.PtInsertPoint.PtMilieuHaut
                OptMH.Checked = True

            Case CsAcPercement.PtInsertPoint.PtHautDroite
                OptHD.Checked = True

            Case CsAcPercement.PtInsertPoint.PtMillieuGauche
                OptMG.Checked = True

            Case CsAcPercement.PtInsertPoint.PtMillieuDroite
                OptMD.Checked = True

        End Select

    End Sub

    Private Sub EnableInsPoint(Value As Boolean)
        OptHG.Enabled = Value : OptHD.Enabled = Value
        OptMH.Enabled = Value : OptMG.Enabled = Value
        OptCE.Enabled = Value : OptMD.Enabled = Value
        OptBG.Enabled = Value : OptMB.Enabled = Value
        OptBD.Enabled = Value

    End Sub

    ''' <summary>
    ''' When m_EnabledEvents is True, nothing is drawn. The longer side of the shape fills the panel
    ''' area scaled by ScaleRectancle, and the other side is scaled down in proportion. Then the
    ''' shape for m_TypeSIA is painted, along with its inset dimension lines when the proportions
    ''' allow.
    ''' </summary>
    Private Sub DrawGraphique()
        ' Constantes
        If m_EnabledEvents Then Exit Sub

        Console.WriteLine("DrawGraphique")

        ' Assigning to Integer rounds the scaled panel size.
        Dim DessWidth As Integer = DrawPanel.Width * ScaleRectancle
        Dim DessHeight As Integer = DrawPanel.Height * ScaleRectancle

        Dim DessSize As New Size

        ' variables

        Dim DessScale, Teta As Double

        ' Dessin
        Dim C_Longeur, C_Largeur As Double

        Dim Pen1 As Drawing.Pen

        ' Valeurs de la forme     

        Select Case m_TypeSIA

            Case "OD", "ED", "OS", "ES", "OF", "EF"
                C_Longeur = m_Longueur
                C_Largeur = m_Largeur

            Case "OP", "EP"
                C_Longeur = m_Longueur
                C_Largeur = m_Largeur

            Case "TM", "TD", "TS", "TF"
                C_Longeur = m_Longueur
                C_Largeur = m_Largeur

            Case "TP"
                C_Longeur = m_Longueur
                C_Largeur = m_Diametre

            Case "PBOX_H"
                C_Longeur = m_Longueur
                C_Largeur = m_Largeur

            Case "PBOX_V"
                C_Longeur = m_Longueur
                C_Largeur = m_Diametre

        End Select

        ' A zero side would divide by zero in the ratio and the arctangent below, so it is drawn
        ' as 1.
        If C_Longeur = 0 Then C_Longeur = 1
        If C_Largeur = 0 Then C_Largeur = 1

        Dim rColor As Color

        ' Color equality also compares how the colour was created, so both a named White and an
        ' ARGB white are tested. White is drawn as black.
        If LblColorPer_H.BackColor = Color.White Or
            LblColorPer_H.BackColor = Color.FromArgb(255, 255, 255, 255) Then
            rColor = Color.Black
        Else
            rColor = LblColorPer_H.BackColor
        End If

        If C_Longeur <> 0 And C_Largeur <> 0 Then

            ' Scaling du dessin
            If C_Longeur = C_Largeur Then
                DessSize.Width = DessWidth
                DessSize.Height = DessHeight
            ElseIf C_Longeur > C_Largeur Then

                ' The short side shrinks by the ratio. For example, with a 150 by 150 area, a
                ' length of 300 and a width of 100, the scale is 1/3, giving a 150 by 50
                ' rectangle. DessScale stays 0 for a square.
                DessScale = C_Largeur / C_Longeur

                DessSize.Width = DessWidth
                DessSize.Height = DessHeight * DessScale
            Else
                DessScale = C_Longeur / C_Largeur

                DessSize.Height = DessHeight
                DessSize.Width = DessWidth * DessScale

            End If


            ' C_DimTeta equals 10 times length over width, and C_DimTetaComp equals 10 times width
            ' over length. With 300 by 100 that gives 30 and 3.
            Teta = Math.Atan(C_Largeur / C_Longeur)
            Dim C_DimTeta As Integer = 10 / (Math.Tan(Teta))
            Dim C_DimTetaComp As Integer = 10 / (Math.Tan(Math.PI * 0.5 - Teta))


            Dim pGraphics As Graphics = DrawPanel.CreateGraphics


            Dim PtDess As Point

            PtDess.X = DrawPanel.Width / 2 - DessSize.Width / 2
            PtDess.Y = DrawPanel.Height / 2 - DessSize.Height / 2

            Dim PtStart As Point = PtDess
            Dim PtStartInter As New Point(PtStart.X + 10, PtStart.Y + 10)

            Dim PtEnd As Point = New Point(PtStart.X + DessSize.Width - 10, PtStart.Y + DessSize.Height - 10)
            Dim PtCompL As New Point
            Dim PtCompC As New Point
            Dim myBrush As Brush


            If m_OptCombiné Then

                Select Case m_TypeSIA
                    Case "OD", "ED", "OS", "ES", "OF", "EF"
                        ' Because the drawn width over the drawn height equals length over width,
                        ' the diagonal lies C_DimTeta pixels in from the right edge at the
                        ' 10-pixel inset. The dimension line therefore stops 10 pixels short of
                        ' the diagonal instead of crossing it.
                        PtCompL = New Point(PtStart.X + DessSize.Width - (10 + C_DimTeta), PtStart.Y + 10)
                        PtCompC = New Point(PtStart.X + 10, PtStart.Y + DessSize.Height - (10 + C_DimTetaComp))
                    Case "OP", "EP"
                        PtCompL = New Point(PtStart.X + DessSize.Width - 10, PtStart.Y + (10 + C_DimTetaComp))
                        PtCompC = New Point(PtStart.X + (10 + C_DimTeta), PtStart.Y + DessSize.Height - 10)
                End Select
            Else
                PtCompL = New Point(PtStart.X + DessSize.Width - 10, PtStart.Y + 10)
                PtCompC = New Point(PtStart.X + 10, PtStart.Y + DessSize.Height - 10)
            End If

            Dim blDimL As Boolean = True

            ' Dimension lines are hidden when the long side exceeds 7 times the short side. For
            ' example, 800 by 100 gives a scale of 0.125, and 1 / 0.125 = 8, so no lines are
            ' drawn. A square leaves DessScale at 0 and keeps them.
            If DessScale <> 0 Then
                If 1 / DessScale > 7 Then
                    blDimL = False
                End If
            End If

            Dim RectDess As New Rectangle(PtDess, DessSize)

            Select Case m_TypeSIA
                ' Horizontal SIA shapes use yellow and vertical ones brown. The combined option
                ' draws a half-filled triangle, while the plain option draws a full rectangle.
                Case "OD", "OS", "OF", 'Orienté
                    "ED", "ES", "EF" 'En place
                    If m_OptSIA = True Then
                        If m_OptCombiné Then
                            DrawTriangleSIA(RectDess, Color.Yellow, m_OptColor, False)
                        Else
                            DrawRectangleSIA(RectDess, Color.Yellow, m_OptColor)
                        End If
                    Else
                        DrawTriangle(RectDess, False)

                    End If

                    If blDimL And m_OptSIA Then
                        Pen1 = New Drawing.Pen(Color.Black, 2)
                        ' The L shape runs along the top and left edges, 10 pixels inside, through
                        ' the top-left inset corner.
                        pGraphics.DrawLines(Pen1, {PtCompC, PtStartInter, PtCompL})
                        Pen1.Dispose()
                    End If


                Case "OP", "EP" 'Vertical

                    If m_OptSIA = True Then
                        If m_OptCombiné Then
                            DrawTriangleSIA(RectDess, Color.Brown, m_OptColor, True)
                        Else
                            DrawRectangleSIA(RectDess, Color.Brown, m_OptColor)
                        End If
                    Else
                        DrawTriangle(RectDess, True)

                    End If
                    If blDimL And m_OptSIA Then
                        Pen1 = New Drawing.Pen(Color.Black, 2)
                        ' For vertical types the L shape turns at the bottom-right inset corner
                        ' instead.
                        pGraphics.DrawLines(Pen1, {PtCompC, PtEnd, PtCompL})
                        Pen1.Dispose()
                    End If


                Case "TM", "TD", "TS", "TF" 'Tuile Rond
                    myBrush = New SolidBrush(rColor)
                    Dim Pen As Drawing.Pen = New Drawing.Pen(rColor, 2)

                    Dim lpDash() As Single = {10, 4, 2, 4}

                    Dim pPenD = New Drawing.Pen(rColor, 1) With {.DashPattern = lpDash}
                    ' Fixed coordinates: both rectangles are centred on 85,85 (35+50 and 40+45),
                    ' which is where the dashed cross lines meet. The drawing therefore does not
                    ' follow the panel size.
                    Dim RecLignes = New Rectangle(New Point(35, 35), New Size(100, 100))
                    Dim RecEllipse = New Rectangle(New Point(40, 40), New Size(90, 90))

                    pGraphics.DrawLine(pPenD, 85, 20, 85, 150)
                    pGraphics.DrawLine(pPenD, 20, 85, 150, 85)

                    pGraphics.DrawEllipse(Pen, RecLignes)

                    ' OptCE's back colour matches the fill, so the centre button shows whether the
                    ' shape is solid.
                    Select Case m_Style
                        Case "Standard"
                            OptCE.BackColor = DrawPanel.BackColor
                        Case "Solide"
                            pGraphics.FillEllipse(myBrush, RecLignes)
                            OptCE.BackColor = rColor
                        Case "Double"
                            pGraphics.DrawEllipse(Pen, RecEllipse)
                            OptCE.BackColor = DrawPanel.BackColor

                    End Select
                    myBrush.Dispose()
                    Pen.Dispose()
                    pPenD.Dispose()

                Case "TP" 'Tuile profil
                    Select Case m_Style
                        Case "Standard"
                            OptCE.BackColor = DrawPanel.BackColor
                            DrawTP(RectDess, rColor, False)
                        Case "Solide"
                            OptCE.BackColor = rColor

                            DrawTP(RectDess, rColor, True)

                            ' A 5-pixel stroke in the panel colour erases a band along the axis at
                            ' y 85. The dashed axis below is then drawn inside that band.
                            Dim cBrush As New Pen(DrawPanel.BackColor, 5)

                            pGraphics.DrawLine(cBrush, 10, 85, 160, 85)
                            cBrush.Dispose()


                        Case "Double"

                            OptCE.BackColor = DrawPanel.BackColor
                            DrawTP(RectDess, rColor, False)
                            ' Inflate(-3, -3) shrinks the rectangle by 6 pixels in each direction,
                            ' so the second profile sits 3 pixels inside the first.
                            RectDess.Inflate(-3, -3)
                            DrawTP(RectDess, rColor, False)


                    End Select
                    Dim pPenD = New Drawing.Pen(rColor, 1) With {.DashPattern = New Single() {10, 4, 2, 4}}
                    Dim PenZero = pPenD
                    pGraphics.DrawLine(PenZero, 10, 85, 160, 85)
                    pPenD.Dispose()


                Case "PBOX_H" 'Profil laminé
                    Dim ImgPBOXSize As New Point(20, 20)

                    ' CbPbox must have a selection, because its index picks the image. The image
                    ' is drawn 120 by 120 around the same 85,85 centre.
                    Dim RECTBOX As Image = ImgPBOX.Images(CbPbox.SelectedIndex)

                    pGraphics.DrawImage(RECTBOX, 25, 25, 120, 120)

                    OptCE.BackColor = DrawPanel.BackColor

                Case "PBOX_V" 'Profil laminé

                    OptCE.BackColor = DrawPanel.BackColor


                    ' A length of 200 fills the reference width. Beyond that, the profile keeps
                    ' RectDess and the box shrinks by 200 / length. For example, 400 gives 0.5, so
                    ' with DessWidth 150 the box is 13 pixels wide (150 × 0.175 × 0.5).
                    If m_Longueur > 200 Then
                        DrawTP(RectDess, rColor, False)
                        'Cas ou la longueur est supérieure à 200;
                        Dim RECTBOX_MESURE As Double = 200 / m_Longueur

                        Dim nWidth As Integer = DessWidth * 0.175 * RECTBOX_MESURE
                        Dim nHeight As Integer = (DessHeight + 1) * RECTBOX_MESURE

                        Dim RECTBOX = New Rectangle(17, CInt(85 - (nHeight / 2)) - 1, nWidth, nHeight)

                        DrawPbox_V(RECTBOX)
                    Else

                        ' Up to 200, the profile scales with length and diameter instead. For
                        ' example, with 150 by 150, a length of 100 and a diameter of 40 give a 75
                        ' by 30 profile with its top at 85 - 15 = 70.
                        Dim Bi As Integer = DessWidth * (m_Longueur / 200)
                        Dim Ha As Integer = DessHeight * (m_Diametre / 200)

                        Dim RECTBOX_TP = New Rectangle(17, 85 - (Ha / 2), Bi, Ha)
                        DrawTP(RECTBOX_TP, rColor, False)
                        Dim RECTBOX = New Rectangle(17, 16, DessWidth * 0.175, DessHeight + 1)

                        DrawPbox_V(RECTBOX)
                    End If

                    Dim pPenD = New Drawing.Pen(rColor, 1) With {.DashPattern = New Single() {10, 4, 2, 4}}
                    Dim PenZero = pPenD
                    pGraphics.DrawLine(PenZero, 10, 85, 160, 85)
                    pPenD.Dispose()

            End Select

            ' Only this Graphics is released here. The helpers above open and dispose their own.
            pGraphics.Dispose()

        End If

    End Sub


    ''' <summary>
    ''' Fills one half of Rect, split along the diagonal from bottom-left to top-right, and then
    ''' outlines the whole rectangle. Inverse fills the lower-right half instead of the upper-left
    ''' half.
    ''' </summary>
    Private Sub DrawTriangle(Rect As Rectangle, Inverse As Boolean)
        Dim pGraphics As Graphics = DrawPanel.CreateGraphics


        Dim rColor As Color

        ' An ARGB value of -1 is opaque white. That colour is swapped for black, whatever way the
        ' colour was created.
        If LblColorPer_H.BackColor.ToArgb = -1 Then
            rColor = Color.Black
        Else
            rColor = LblColorPer_H.BackColor

        End If

        Dim myBrush As New SolidBrush(rColor)


        Dim PtRect As Point = Rect.Location
        Dim SizeRect As Size = Rect.Size

        Dim rVertexA As New Point(PtRect.X, PtRect.Y)
        Dim rVertexB As New Point(PtRect.X, (PtRect.Y + (SizeRect.Height)))
        Dim rVertexC As New Point(PtRect.X + SizeRect.Width,
                                  PtRect.Y)
        Dim rVertexD As New Point(PtRect.X + SizeRect.Width,
                                    PtRect.Y + SizeRect.Height)


        If Inverse Then
            pGraphics.FillPolygon(myBrush, {rVertexB, rVertexC, rVertexD})
        Else
            pGraphics.FillPolygon(myBrush, {rVertexA, rVertexB, rVertexC})
        End If

        Dim Pen As Drawing.Pen = New Drawing.Pen(rColor, 2)

        pGraphics.DrawRectangle(Pen, Rect)
        OptCE.BackColor = DrawPanel.BackColor
        Pen.Dispose()
        myBrush.Dispose()
        pGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Both halves share the diagonal B to C. The unfilled half is drawn dashed before the chosen
    ''' half is outlined solid, so the shared diagonal ends up solid. The fill is drawn only when
    ''' AsColor is True.
    ''' </summary>
    Private Sub DrawTriangleSIA(Rect As Rectangle, rColor As Color, AsColor As Boolean, Inverse As Boolean)
        Dim pGraphics As Graphics = DrawPanel.CreateGraphics


        Dim myBrush As New SolidBrush(rColor)
        Dim Pen As Drawing.Pen = New Drawing.Pen(Color.Black, 1)


        Dim PtRect As Point = Rect.Location
        Dim SizeRect As Size = Rect.Size

        Dim rVertexA As New Point(PtRect.X, PtRect.Y)
        Dim rVertexB As New Point(PtRect.X, (PtRect.Y + (SizeRect.Height)))
        Dim rVertexC As New Point(PtRect.X + SizeRect.Width,
                                  PtRect.Y)
        Dim rVertexD As New Point(PtRect.X + SizeRect.Width,
                                    PtRect.Y + SizeRect.Height)

        Dim lpdash() As Single = {4, 4}


        Dim pPenD = New Drawing.Pen(Color.Black, 1) With {.DashPattern = lpdash}
        Dim sVertexB As Point() = {rVertexB, rVertexC, rVertexD}

        Dim sVertexA As Point() = {rVertexA, rVertexB, rVertexC}

        ' The fill comes first, so the outlines drawn after it stay visible on top.
        If Inverse Then
            If AsColor Then pGraphics.FillPolygon(myBrush, sVertexB)
            pGraphics.DrawPolygon(pPenD, sVertexA)
            pGraphics.DrawPolygon(Pen, sVertexB)
        Else
            If AsColor Then pGraphics.FillPolygon(myBrush, sVertexA)
            pGraphics.DrawPolygon(pPenD, sVertexB)
            pGraphics.DrawPolygon(Pen, sVertexA)
        End If

        If AsColor Then
            OptCE.BackColor = rColor
        Else
            OptCE.BackColor = DrawPanel.BackColor
        End If
        pPenD.Dispose()
        Pen.Dispose()
        myBrush.Dispose()
        pGraphics.Dispose()

    End Sub

    Private Sub DrawRectangleSIA(Rect As Rectangle, rColor As Color, AsColor As Boolean)
        Dim pGraphics As Graphics = DrawPanel.CreateGraphics
        Dim Pen As Drawing.Pen = New Drawing.Pen(Color.Black, 2)

        ' Reset first, so OptCE keeps the panel colour unless the fill below sets it.
        OptCE.BackColor = DrawPanel.BackColor
        If AsColor Then
            Dim myBrush As New SolidBrush(rColor)
            pGraphics.FillRectangle(myBrush, Rect)
            OptCE.BackColor = rColor
            myBrush.Dispose()
        End If
        ' The outline is drawn after the fill, so the fill does not cover its inner half.
        pGraphics.DrawRectangle(Pen, Rect)
        Pen.Dispose()
        pGraphics.Dispose()

    End Sub

End Class
