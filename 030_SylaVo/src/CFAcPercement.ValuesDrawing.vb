' Reads the dialog's dimension and option controls into the form's fields and draws a scaled
' preview of the selected opening or tube on DrawPanel. GetEditValues loads an existing item from
' m_PerInfosItem into the working fields and seeds every "Hld" memo field from them.
' ValidateValues then rereads the text boxes, divides them by m_ScaleFactor, updates the memo
' fields of the current type family and repaints. DrawGraphique sizes a rectangle from the current
' fields and calls one drawing helper per type code; each helper opens and disposes its own
' Graphics from DrawPanel.CreateGraphics. Option Compare Text makes the Select Case tests on type
' codes and style names case-insensitive.
Option Compare Text

Imports System.Math

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.ApplicationServices

Imports BriviToShared24r3.CsShared
Imports BriviToTools24r3.CsOutils
Imports Autodesk.AutoCAD.EditorInput

Partial Public Class CFAcPercement
    Inherits Form

#Region "Controls values"
    ''' <summary>
    ''' Called when a value changes. CDbl throws on text that is not a number, so the text boxes
    ''' must already hold numeric strings. Division by m_ScaleFactor turns display units into stored
    ''' units: with a factor of 10, "500" becomes 50. A zero factor gives an infinite or NaN result,
    ''' not an exception, because this is floating-point division.
    ''' </summary>
    Private Sub ValidateValues()
        'A la saisie d'un changement de valeurs 
        m_Longueur = CDbl(ChpLongueur.Text) / m_ScaleFactor
        m_Largeur = CDbl(ChpLargeur.Text) / m_ScaleFactor
        m_Hauteur = CDbl(ChpHauteur.Text) / m_ScaleFactor
        ' Tube types take their diameter from the height box. The two PBOX cases below replace it
        ' with the combo value.
        m_Diametre = m_Hauteur

        ' Each family updates only its own Hld memo fields, so the held values of the other
        ' families stay as they were.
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
                m_Diametre = CbPbox.Value
                m_HldDiamPbox = m_Diametre
            Case "PBOX_V"
                m_HldLongueurPbox = m_Longueur
                m_Diametre = CbPbox.Value
                m_HldDiamPbox = m_Diametre
        End Select

        ' Refresh repaints the panel at once, which clears the old preview; the explicit draw call
        ' then draws the current values.
        DrawPanel.Refresh()
        'Gestion du dessin
        DrawGraphique()
        SetGenreDim()
    End Sub
    ''' <summary>
    ''' Returns the absolute value of a numeric input. Zero, non-numeric input and any conversion
    ''' error all return DefautValue. For example, "-25" gives 25, while "0", "abc" or Nothing gives
    ''' DefautValue.
    ''' </summary>
    Private Function CtrlValeurs(ByVal Value As Object, ByVal DefautValue As Double) As Double
        Dim ProjectedValue As Double = 0
        Try
            If IsNumeric(Value) = True Then
                Dim dblVal As Double = Abs(CDbl(Value))
                If dblVal = 0 Then
                    ProjectedValue = DefautValue
                Else
                    'Traitement de la valeur
                    ProjectedValue = dblVal
                End If
            Else
                ProjectedValue = DefautValue
            End If
        Catch ex As Exception
            ProjectedValue = DefautValue
        End Try
        Return ProjectedValue
    End Function

    ''' <summary>
    ''' Requires m_PerInfosItem to be set. The first Select maps each type code to horizontal or
    ''' vertical. An unknown code leaves m_TypePer and the dimension fields as they were before the
    ''' call.
    ''' </summary>
    Private Sub GetEditValues()
        With m_PerInfosItem
            'Récupération du type de percement et de sa piece associée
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
            ' Tab 0 holds the horizontal types and tab 1 the vertical types, so the tab shown
            ' matches the item's orientation.
            Select Case m_TypePer
                Case TypePer.Vertical
                    TabType.Tabs(1).Selected = True
                Case TypePer.Horizontal
                    TabType.Tabs(0).Selected = True
            End Select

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
                ' Both PBOX types use a fixed 200 instead of the item's values for the sizes the
                ' item does not supply: length and width for PBOX_H, width only for PBOX_V.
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

            'Valeurs memo pour la Reprise
            m_HldLongueur = m_Longueur
            m_HldLargeur = m_Largeur
            m_HldHauteur = m_Hauteur
            ' All memo families start from the same loaded diameter and length, so each family
            ' begins with the item's own values.
            m_HldDiamPbox = m_Diametre
            m_HldLongueurPbox = m_Longueur
            m_HldDiamTM = m_Diametre
            m_HldLongueurTM = m_Longueur

            'Style du tube métal
            SetTypeStyle()
            ' These controls are read after SetTypeStyle has run, so the stored options reflect
            ' whatever state it leaves them in.
            m_OptSIA = OptSIA.Checked
            m_OptColor = OptColor.Checked

            'Scale
            m_EtiScale = CDbl(ChpEtiScale.Text)

            'Type de percement
            m_OptTypeH = OptTypeSIA_H.CheckedIndex
            m_OptTypeV = OptTypeSIA_V.CheckedIndex
            ' Reads the index back after the tab selection made above, so it holds 0 or 1 for a
            ' known type.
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
    ''' Maps the nine position options to an insertion point. The result defaults to PtCentre when
    ''' nothing is checked. The tests run in a fixed order, so if several options were checked the
    ''' last one tested, OptMB, would win.
    ''' </summary>
    Private Function GetInsPoint() As CsAcPercement.PtInsertPoint
        Dim ValOut As CsAcPercement.PtInsertPoint

        'Désignation du point d'insertion
        ValOut = CsAcPercement.PtInsertPoint.PtCentre
        If OptCE.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtCentre
        End If
        If OptBG.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtBasGauche
        End If
        If OptMG.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtMillieuGauche
        End If
        If OptHG.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtHautGauche
        End If
        If OptMH.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtMilieuHaut
        End If
        If OptHD.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtHautDroite
        End If
        If OptMD.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtMillieuDroite
        End If
        If OptBD.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtBasDroite
        End If
        If OptMB.Checked = True Then
            ValOut = CsAcPercement.PtInsertPoint.PtMilieuBas
        End If

        Return ValOut
    End Function
    ''' <summary>
    ''' Reverse of GetInsPoint: it checks the option that matches m_InsertPoint. A value not listed
    ''' leaves every option untouched.
    ''' </summary>
    Private Sub SetInsPoint()
        'Récupération du point d'insertion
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
    ''' <summary>
    ''' Enables or disables all nine insertion-point options together.
    ''' </summary>
    Private Sub EnableInsPoint(ByVal Value As Boolean)
        OptHG.Enabled = Value
        OptHD.Enabled = Value
        OptMH.Enabled = Value
        OptMG.Enabled = Value
        OptCE.Enabled = Value
        OptMD.Enabled = Value
        OptBG.Enabled = Value
        OptMB.Enabled = Value
        OptBD.Enabled = Value
    End Sub
#End Region

#Region "Drawing"
    ''' <summary>
    ''' Draws only while m_EnabledEvents is False, so setting that flag suppresses every preview
    ''' redraw, including those from Paint.
    ''' </summary>
    Private Sub DrawGraphique()
        If m_EnabledEvents = False Then
            Console.WriteLine("DrawGraphique")

            ' Reference box for the preview. The Double product is rounded when it is stored in an
            ' Integer.
            Dim rfWidth As Integer = DrawPanel.Width * ScaleRectancle
            Dim rfHeight As Integer = DrawPanel.Height * ScaleRectancle
            Dim newSize As New Size
            Dim Pen As Pen
            Dim fScale, fAngle, fwidth, fheight As Double
            Dim LineColor As System.Drawing.Color

            'Récupération des size pour le calcul de la proportionnalité des shapes
            Select Case m_TypeSIA
                Case "OD", "ED", "OS", "ES", "OF", "EF"
                    fwidth = m_Longueur
                    fheight = m_Largeur
                Case "OP", "EP"
                    fwidth = m_Longueur
                    fheight = m_Largeur
                ' When loaded by GetEditValues, tube types have m_Longueur and m_Largeur at 0, so
                ' both become 1 below and the ratio is square.
                Case "TM", "TD", "TS", "TF"
                    fwidth = m_Longueur
                    fheight = m_Largeur
                Case "TP"
                    fwidth = m_Longueur
                    fheight = m_Diametre
                Case "PBOX_H"
                    fwidth = m_Longueur
                    fheight = m_Largeur
                Case "PBOX_V"
                    fwidth = m_Longueur
                    fheight = m_Diametre
            End Select
            ' Replacing zero with 1 keeps the ratio, the division and Atan below finite.
            If fwidth = 0 Then fwidth = 1
            If fheight = 0 Then fheight = 1
            'Test de la couleur de la deuxieme ligne
            If LblColorPer_H.BackColor = Color.White Or LblColorPer_H.BackColor = Color.FromArgb(255, 255, 255, 255) Then
                LineColor = Color.Black
            Else
                LineColor = LblColorPer_H.BackColor
            End If


            If fwidth = 0 Or fheight = 0 Then Exit Sub
            ' The longer side fills the reference box and the shorter side is scaled by the ratio.
            ' Example: 400 by 100 in a 150 by 150 box gives fScale 0.25 and a size of 150 by 37.5,
            ' which is rounded to 38 when stored.
            If fwidth = fheight Then
                'Rectangle?
                newSize.Width = rfWidth
                newSize.Height = rfHeight
            ElseIf fwidth > fheight Then
                'New hauteur
                fScale = fheight / fwidth
                newSize.Width = rfWidth
                newSize.Height = rfHeight * fScale
            Else
                'new largeur
                fScale = fwidth / fheight
                newSize.Height = rfHeight
                newSize.Width = rfWidth * fScale
            End If

            'Calcul des créastes pour affichage triangle
            fangle = Math.Atan(fheight / fwidth)
            Dim MaxWh As Integer = 10 / Math.Tan(fangle)
            Dim MaxW As Integer = 10 / Math.Tan(Math.PI / 2 - (fangle))

            'Récupération de l'écran pour draw
            Dim g = DrawPanel.CreateGraphics()
            'Calcul du Rectangle et du cadre central de selection du dessin
            Dim hRect As Integer = (DrawPanel.Width / 2) - (newSize.Width / 2)
            Dim vRect As Integer = (DrawPanel.Height / 2) - (newSize.Height / 2)
            Dim PtStart As New Point(hRect, vRect)
            Dim PtAdd10 As New Point(PtStart.X + 10, PtStart.Y + 10)
            Dim PtAddnewWidth As New Point(PtStart.X + newSize.Width - 10, PtStart.Y + newSize.Height - 10)

            'Initialisation selon le SIA
            Dim PtRadius As Point
            Dim PtBase As Point
            ' Only the rectangular types get diagonal-adjusted points; other types keep the
            ' default (0,0) points, which their branches do not use.
            If m_OptCombiné = True Then
                Select Case m_TypeSIA
                    Case "OD", "ED", "OS", "ES", "OF", "EF"
                        PtRadius = New Point(PtStart.X + newSize.Width - (10 + MaxWh), PtStart.Y + 10)
                        PtBase = New Point(PtStart.X + 10, PtStart.Y + newSize.Height - (10 + MaxW))
                    Case "OP", "EP"
                        PtRadius = New Point(PtStart.X + newSize.Width - 10, PtStart.Y + (10 + MaxW))
                        PtBase = New Point(PtStart.X + (10 + MaxWh), PtStart.Y + newSize.Height - 10)
                End Select
            Else
                PtRadius = New Point(PtStart.X + newSize.Width - 10, PtStart.Y + 10)
                PtBase = New Point(PtStart.X + 10, PtStart.Y + newSize.Height - 10)
            End If
            ' Hides the marker line when the long side is more than 7 times the short side.
            ' Example: 400 by 50 gives fScale 0.125 and 1/fScale 8, so it is hidden. For a square
            ' fScale stays 0, the test is skipped and the line is shown.
            Dim ShowTX As Boolean = True
            If fScale <> 0 Then
                If 1 / fScale > 7 Then ShowTX = False
            End If

            Dim rect1 As New Rectangle(PtStart, newSize)

            Select Case m_TypeSIA
                Case "OD", "OS", "OF", "ED", "ES", "EF"
                    If m_OptSIA = True Then
                        If m_OptCombiné = True Then
                            DrawTriangleSIA(rect1, Color.Yellow, m_OptColor, False)
                        Else
                            DrawRectangleSIA(rect1, Color.Yellow, m_OptColor)
                        End If
                    Else
                        DrawTriangle(rect1, False)
                    End If

                    If ShowTX = True And m_OptSIA = True Then
                        Pen = New Pen(System.Drawing.Color.Black, 2)
                        ' Polyline from the base point through the inner top-left corner to the
                        ' radius point.
                        Dim p() As Point = {PtBase, PtAdd10, PtRadius}
                        g.DrawLines(Pen, p)
                        Pen.Dispose()
                    End If
                Case "OP", "EP"
                    If m_OptSIA = True Then
                        If m_OptCombiné = True Then
                            DrawTriangleSIA(rect1, Color.Brown, m_OptColor, True)
                        Else
                            DrawRectangleSIA(rect1, Color.Brown, m_OptColor)
                        End If
                    Else
                        DrawTriangle(rect1, True)
                    End If
                    If ShowTX = True And m_OptSIA = True Then
                        Pen = New Pen(System.Drawing.Color.Black, 2)
                        ' Vertical types route the polyline through the inner bottom-right corner
                        ' instead.
                        Dim p() As Point = {PtBase, PtAddnewWidth, PtRadius}
                        g.DrawLines(Pen, p)
                        Pen.Dispose()
                    End If
                ' The tube preview uses fixed panel coordinates: a circle 100 across centred at
                ' (85,85), with crossing axes. It does not depend on rect1 or the entered sizes.
                Case "TM", "TD", "TS", "TF"
                    'Draw Cercle
                    Dim p2 As Brush
                    Dim PenTMCirCent As Pen
                    Dim PenTMCirDash As Pen
                    Dim RectCir As Rectangle
                    Dim RectCirInt As Rectangle

                    p2 = New SolidBrush(LineColor)
                    PenTMCirCent = New Pen(LineColor, 2)
                    PenTMCirDash = New Pen(LineColor, 1)

                    ' Dash-dot pattern: 10 on, 4 off, 2 on, 4 off, in pen-width units.
                    PenTMCirDash.DashPattern = New Single() {10, 4, 2, 4}

                    RectCir = New Rectangle(New Point(35, 35), New Size(100, 100))
                    RectCirInt = New Rectangle(New Point(40, 40), New Size(90, 90))
                    g.DrawLine(PenTMCirDash, 85, 20, 85, 150)
                    g.DrawLine(PenTMCirDash, 20, 85, 150, 85)
                    g.DrawEllipse(PenTMCirCent, RectCir)

                    ' OptCE's back colour mirrors the fill, so the centre option shows the solid
                    ' colour only for "Solide".
                    Select Case m_Style
                        Case "Standard"
                            OptCE.BackColor = DrawPanel.BackColor
                        Case "Solide"
                            g.FillEllipse(p2, RectCir)
                            OptCE.BackColor = LineColor
                        Case "Double"
                            g.DrawEllipse(PenTMCirCent, RectCirInt)
                            OptCE.BackColor = DrawPanel.BackColor
                    End Select
                    p2.Dispose()
                    PenTMCirCent.Dispose()
                    PenTMCirDash.Dispose()

                Case "TP"
                    Dim PenTMCirDash As Pen

                    Select Case m_Style
                        Case "Standard"
                            OptCE.BackColor = DrawPanel.BackColor
                            DrawTP(rect1, LineColor, False)
                        Case "Solide"
                            OptCE.BackColor = LineColor
                            DrawTP(rect1, LineColor, True)
                            ' A 5-pixel band in the panel colour is painted over the filled tube
                            ' along y=85. The dashed axis drawn afterwards then stays visible on
                            ' the solid fill.
                            Using BandPen As New Pen(DrawPanel.BackColor, 5)
                                g.DrawLine(BandPen, 10, 85, 160, 85)
                            End Using
                        Case "Double"
                            OptCE.BackColor = DrawPanel.BackColor
                            DrawTP(rect1, LineColor, False)
                            ' Inflate(-3,-3) shrinks the rectangle by 3 pixels on each side, so
                            ' the second outline sits inside the first.
                            rect1.Inflate(-3, -3)
                            DrawTP(rect1, LineColor, False)
                    End Select

                    PenTMCirDash = New Pen(LineColor, 1)
                    PenTMCirDash.DashPattern = New Single() {10, 4, 2, 4}
                    g.DrawLine(PenTMCirDash, 10, 85, 160, 85)
                    PenTMCirDash.Dispose()

                Case "PBOX_H"
                    Dim p As New Point(20, 20)
                    ' The image is chosen by the combo index and drawn at a fixed 120 by 120
                    ' square, whatever the entered sizes.
                    Dim objPbix As System.Drawing.Image = ImgPBOX.Images(CbPbox.SelectedIndex)
                    g.DrawImage(objPbix, 25, 25, 120, 120)

                    OptCE.BackColor = DrawPanel.BackColor
                Case "PBOX_V"
                    Dim PenTMCirDash As Pen

                    OptCE.BackColor = DrawPanel.BackColor
                    ' Lengths above 200 fill the reference box with the tube, and the box shrinks
                    ' by 200/m_Longueur. Example: length 400 and rfWidth 150 give PcScale 0.5 and
                    ' a box width of 150 × 0.175 × 0.5 = 13.125, stored as 13.
                    If m_Longueur > 200 Then
                        DrawTP(rect1, LineColor, False)
                        Dim PcScale As Double = 200 / m_Longueur
                        Dim largeur As Integer = (rfWidth * 0.175) * PcScale
                        Dim hauteur As Integer = (rfHeight + 1) * PcScale
                        Dim RectTP As New Rectangle(17, CInt(85 - (hauteur / 2)) - 1, largeur, hauteur)
                        DrawPbox_V(RectTP)
                    Else
                        ' Up to 200, the tube is scaled against 200. Example: length 100 and
                        ' diameter 100 in a 150 box give a 75 by 75 tube, centred vertically on
                        ' y=85 at x=17, next to a fixed-size box.
                        Dim Width As Integer = rfWidth * (m_Longueur / 200)
                        Dim Height As Integer = rfHeight * (m_Diametre / 200)
                        Dim RectTP As New Rectangle(17, (85 - (Height / 2)), Width, Height)

                        DrawTP(RectTP, LineColor, False)
                        ' Draw pbox
                        Dim RectPbox2 As New Rectangle(17, 16, rfWidth * 0.175, rfHeight + 1)

                        DrawPbox_V(RectPbox2)
                    End If
                    PenTMCirDash = New Pen(LineColor, 1)
                    PenTMCirDash.DashPattern = New Single() {10, 4, 2, 4}
                    g.DrawLine(PenTMCirDash, 10, 85, 160, 85)
                    PenTMCirDash.Dispose()
            End Select

            ' Releases the Graphics created for this pass; each helper opens and disposes its own.
            g.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' ToArgb of -1 is opaque white (all four bytes 255), which is drawn as black. Inverse fills
    ''' the lower-right half of Rect; otherwise the upper-left half is filled. The outline is drawn
    ''' last.
    ''' </summary>
    Private Sub DrawTriangle(ByVal Rect As Rectangle, ByVal Inverse As Boolean)
        'Récupération de l'écran pour draw
        Dim g = DrawPanel.CreateGraphics()
        'Création du pinceau
        Dim LinColor As Color
        If LblColorPer_H.BackColor.ToArgb = -1 Then
            LinColor = Color.Black
        Else
            LinColor = LblColorPer_H.BackColor
        End If
        Dim p2 As New SolidBrush(LinColor)
        Dim PtTop As Point = Rect.Location
        Dim z As Size = Rect.Size
        Dim PtStart As New Point(PtTop.X, PtTop.Y)
        Dim PtLeftBottom As New Point(PtTop.X, PtTop.Y + z.Height)
        Dim PtRightTop As New Point(PtTop.X + z.Width, PtTop.Y)
        Dim PtRightBottom As New Point(PtTop.X + z.Width, PtTop.Y + z.Height)
        If Inverse = True Then
            Dim F() As Point = {PtLeftBottom, PtRightTop, PtRightBottom}
            g.FillPolygon(p2, F)
        Else
            Dim F() As Point = {PtStart, PtLeftBottom, PtRightTop}
            g.FillPolygon(p2, F)
        End If
        Dim Pen = New Pen(LinColor, 2)

        g.DrawRectangle(Pen, Rect)
        OptCE.BackColor = DrawPanel.BackColor
        Pen.Dispose()
        p2.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' The filled half gets a solid outline and the other half a dashed one. Inverse picks which
    ''' diagonal half is filled. The fill is skipped when AsColor is False, but both outlines are
    ''' always drawn.
    ''' </summary>
    Private Sub DrawTriangleSIA(ByVal Rect As Rectangle, ByVal rColor As Color, ByVal AsColor As Boolean, ByVal Inverse As Boolean)
        'Récupération de l'écran pour draw
        Dim g = DrawPanel.CreateGraphics()
        'Création du pinceau
        Dim p2 As New SolidBrush(rColor)
        Dim Pen = New Pen(Color.Black, 1)
        Dim PenDash As Pen

        PenDash = New Pen(System.Drawing.Color.Black, 1)
        PenDash.DashPattern = New Single() {4, 4}
        Dim PtTop As Point = Rect.Location
        Dim z As Size = Rect.Size
        Dim PtStart As New Point(PtTop.X, PtTop.Y)
        Dim PtLeftBottom As New Point(PtTop.X, PtTop.Y + z.Height)
        Dim PtRightTop As New Point(PtTop.X + z.Width, PtTop.Y)
        Dim PtRightBottom As New Point(PtTop.X + z.Width, PtTop.Y + z.Height)

        Dim F() As Point = {PtLeftBottom, PtRightTop, PtRightBottom}
        Dim F1() As Point = {PtStart, PtLeftBottom, PtRightTop}
        If Inverse = True Then
            'Remplissage de couleur
            If AsColor = True Then g.FillPolygon(p2, F)
            g.DrawPolygon(PenDash, F1)
            g.DrawPolygon(Pen, F)
        Else
            'Remplissage de couleur
            If AsColor = True Then g.FillPolygon(p2, F1)
            g.DrawPolygon(PenDash, F)
            g.DrawPolygon(Pen, F1)
        End If
        If AsColor = True Then
            OptCE.BackColor = rColor
        Else
            OptCE.BackColor = DrawPanel.BackColor
        End If
        PenDash.Dispose()
        Pen.Dispose()
        p2.Dispose()
        g.Dispose()

    End Sub
    ''' <summary>
    ''' Colour fill is optional. The centre option takes rColor only when the rectangle is filled.
    ''' </summary>
    Private Sub DrawRectangleSIA(ByVal Rect As Rectangle, ByVal rColor As Color, ByVal AsColor As Boolean)
        Dim g = DrawPanel.CreateGraphics()
        Dim Pen = New Pen(Color.Black, 2)
        Dim p2 As Brush

        OptCE.BackColor = DrawPanel.BackColor
        If AsColor = True Then
            p2 = New SolidBrush(rColor)
            g.FillRectangle(p2, Rect)
            OptCE.BackColor = rColor
            p2.Dispose()
        End If
        ' The outline is drawn after the fill, so the fill does not cover its inner half.
        g.DrawRectangle(Pen, Rect)
        Pen.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Unlike DrawRectangleSIA, this fills after the outline in the same colour, so a filled tube
    ''' shows as one solid block.
    ''' </summary>
    Private Sub DrawTP(ByVal Rect As Rectangle, ByVal rColor As Color, ByVal AsColor As Boolean)
        Dim g = DrawPanel.CreateGraphics()
        Dim p2 As Brush
        Dim Pen = New Pen(rColor, 2)

        g.DrawRectangle(Pen, Rect)
        OptCE.BackColor = DrawPanel.BackColor
        If AsColor = True Then
            p2 = New SolidBrush(rColor)
            g.FillRectangle(p2, Rect)
            OptCE.BackColor = rColor
            p2.Dispose()
        End If
        Pen.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the box as a light-gray rectangle with a thin black border, and resets the centre
    ''' option colour.
    ''' </summary>
    Private Sub DrawPbox_V(ByVal Rect As Rectangle)
        Dim g = DrawPanel.CreateGraphics()
        Dim p2 As Brush = New SolidBrush(Color.LightGray)
        Dim Pen = New Pen(Color.Black, 1)

        g.FillRectangle(p2, Rect)
        g.DrawRectangle(Pen, Rect)
        OptCE.BackColor = DrawPanel.BackColor
        Pen.Dispose()
        p2.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' A double-click forces a full clear and redraw of the preview.
    ''' </summary>
    Private Sub DrawPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DrawPanel.DoubleClick
        DrawPanel.Refresh()
        'Gestion du dessin
        DrawGraphique()
    End Sub

    ''' <summary>
    ''' Each repaint redraws through DrawGraphique. That method draws on its own Graphics from
    ''' CreateGraphics, not on e.Graphics.
    ''' </summary>
    Private Sub DrawPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DrawPanel.Paint
        DrawGraphique()
    End Sub
#End Region

End Class
