' Edits four dimensions of a rectangular figure (Longueur, Hauteur, Profondeur, DistanceMur),
' along with a prefix, a connection type and a dimension-text style, previews them in PictureBox
' and saves them as per-user settings. On first display, Form_Shown reads the stored values,
' writes them into the text fields through SetValues and marks the form loaded; the Ok and
' Appliquer buttons save them back through SetRegValues. Field validation copies each parsed
' number into its m_ member and calls SetValues, whose PictureBox.Refresh makes PictureBox_Paint
' run Draw. Draw fits and centres a Longueur by Profondeur rectangle in the box and adds dimension
' lines and a wall mark. The pick buttons snapshot one dimension so that the next Shown can
' restore it if the result fails CtrlArguments, and Option Compare Text makes every string
' comparison below case-insensitive.
Option Compare Text

Imports MelviBex.CsRegistre
Imports TelreNex
Imports System.ComponentModel
Imports GaldaNex
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class CFRadiateur
    Inherits System.Windows.Forms.Form

#Region "Declarations des variables membres"
#End Region

#Region "Declarations des properties membres"
    ''' <summary>
    ''' Corner array set by Draw in model units before any scaling, in the order (0,0),
    ''' (Longueur,0), (Longueur,Profondeur), (0,Profondeur); the getter returns the same array Draw
    ''' stored, not a copy.
    ''' </summary>
    Public ReadOnly Property PtContour() As PointF()
        Get
            Return m_PtContour
        End Get
    End Property
    Public ReadOnly Property PtAxe() As PointF()
        Get
            Return m_PtAxe
        End Get
    End Property
    Public ReadOnly Property PtInsert() As PointF
        Get
            Return m_PtInsert
        End Get
    End Property
    ''' <summary>
    ''' The dimension setters below only store the value: they check no range and refresh neither
    ''' the fields nor the drawing, which happens only through SetValues or a repaint.
    ''' </summary>
    Public Property DistanceMur() As Double
        Get
            Return m_DistanceMur
        End Get
        Set(ByVal Value As Double)
            m_DistanceMur = Value
        End Set
    End Property
    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal Value As Double)
            m_Longueur = Value
        End Set
    End Property
    Public Property Hauteur() As Double
        Get
            Return m_Hauteur
        End Get
        Set(ByVal Value As Double)
            m_Hauteur = Value
        End Set
    End Property
    Public Property Profondeur() As Double
        Get
            Return m_Profondeur
        End Get
        Set(ByVal Value As Double)
            m_Profondeur = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes m_TypeRacc, which is saved under the key TypeRacc and defaults to 12 when no setting
    ''' exists.
    ''' </summary>
    Public Property Raccordement() As Integer
        Get
            Return m_TypeRacc
        End Get
        Set(ByVal Value As Integer)
            m_TypeRacc = Value
        End Set
    End Property
    ''' <summary>
    ''' Index of the dimension-text style used by SetValues: 0 gives empty text, 1 compact LxHxP, 2
    ''' labelled; any other value leaves m_Dimension as it was.
    ''' </summary>
    Public Property OptDimText() As Integer
        Get
            Return m_OptDimText
        End Get
        Set(ByVal Value As Integer)
            m_OptDimText = Value
        End Set
    End Property
    ''' <summary>
    ''' Overwritten by SetValues with m_Modèle and by GetValues with the whole ChpDésignation text,
    ''' which then includes the prefix.
    ''' </summary>
    Public Property Désignation() As String
        Get
            Return m_Désignation
        End Get
        Set(ByVal Value As String)
            m_Désignation = Value
        End Set
    End Property
    Public Property Dimension() As String
        Get
            Return m_Dimension
        End Get
        Set(ByVal Value As String)
            m_Dimension = Value
        End Set
    End Property
    ''' <summary>
    ''' Which dimension a pick button targets; Form_Shown acts on it once and then resets it to
    ''' None.
    ''' </summary>
    Public Property PickButton() As PkrButton
        Get
            Return m_PickButton
        End Get
        Set(ByVal Value As PkrButton)
            m_PickButton = Value
        End Set
    End Property
#End Region

#Region "Code Form"
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' m_FormIsLoaded is set only at the end of the first Form_Shown, so these captions are
        ' applied on the first Load. The Customizer is reached through the grid assembly's
        ' Resources rather than through GridCotes. When a key is set twice, as
        ' RowFilterDropDownEquals is, the later call wins and the caption becomes "(Egal à)".
        If Not m_FormIsLoaded Then
            Dim Custom As Infragistics.Shared.ResourceCustomizer = Infragistics.Win.UltraWinGrid.Resources.Customizer
            Custom.SetCustomizedString("RowFilterDropDownNonBlanksItem", "(NonVide)")
            Custom.SetCustomizedString("RowFilterDropDownCustomItem", "(Personnalisé)")
            Custom.SetCustomizedString("RowFilterDropDownBlanksItem", "(Vide)")
            Custom.SetCustomizedString("RowFilterDropDownAllItem", "(Tous)")
            Custom.SetCustomizedString("RowFilterDropDownEquals", "(Egal)")
            Custom.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            Custom.SetCustomizedString("RowFilterDropDownGreaterThan", "(Plus grand que)")
            Custom.SetCustomizedString("RowFilterDropDownGreaterThanOrEqualTo", "(Plus grand ou égal à)")
            Custom.SetCustomizedString("RowFilterDropDownLessThan", "(Plus petit que)")
            Custom.SetCustomizedString("RowFilterDropDownLessThanOrEqualTo", "(Plus petit ou égal à)")
            Custom.SetCustomizedString("RowFilterDropDownLike", "(Comme)")
            Custom.SetCustomizedString("RowFilterDropDownMatch", "(Correspond à une expression régulière)")
            Custom.SetCustomizedString("RowFilterDialogBlanksItem", "(Blancs)")
            Custom.SetCustomizedString("RowFilterDropDownNotEquals", "(N'est pas égal à)")
            Custom.SetCustomizedString("RowFilterDropDownEquals", "(Egal à)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_Contains", "(Contient)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_DoesNotContain", "(Ne contient pas)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_DoesNotEndWith", "(Ne fini pas avec)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_DoesNotMatch", "(Ne correspond pas)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_DoesNotStartWith", "(Ne commence pas avec)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_StartsWith", "(Commence avec)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_EndsWith", "(Fini avec)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_Like", "(Comme)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_Match", "(Correspond à)")
            Custom.SetCustomizedString("RowFilterDropDown_Operator_NotLike", "(N'est pas comme)")
            Custom.SetCustomizedString("RowFilterLogicalOperator_And", "(Et)")
            Custom.SetCustomizedString("RowFilterLogicalOperator_Or", "(Ou)")
        End If
    End Sub
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Pumps pending messages so the form finishes painting before the slow first load or the
        ' pick check runs.
        Application.DoEvents()
        If Not m_FormIsLoaded Then
            StatusBar.Text = "Veuillez Patienter, chargement des listes..."
            ' Order matters: stored values must be in the members before SetValues writes them to
            ' the fields, and m_FormIsLoaded is raised only after SetDatas returns.
            GetRegValues()
            SetValues()
            SetDatas()
            m_FormIsLoaded = True
            StatusBar.Text = ""
            Application.DoEvents()
        ElseIf m_PickButton <> PkrButton.None Then
            ' Reached when the form is shown again after a pick button was pressed. CtrlArguments
            ' tests only Longueur and Profondeur, so the held value is restored when either is
            ' zero or below; for example, Longueur picked as 0 goes back to the value captured in
            ' BtnPick_Click and the Longueur message is shown.
            If CtrlArguments() Then
                SetValues()
            Else
                Application.DoEvents()
                Dim Msg As String = String.Empty
                Select Case m_PickButton
                    Case PkrButton.Longueur
                        m_Longueur = m_PickHoldValue
                        Msg = "Valeur de la Longueur incorrect !."
                    Case PkrButton.Hauteur
                        m_Hauteur = m_PickHoldValue
                        Msg = "Valeur de la Hauteur incorrect !."
                    Case PkrButton.DistanceMur
                        m_DistanceMur = m_PickHoldValue
                        Msg = "Valeur de la Distance au mur incorrect !."
                    Case PkrButton.Profondeur
                        m_Profondeur = m_PickHoldValue
                        Msg = "Valeur de la Profondeur incorrect !."
                End Select
                ' Repaints before the modal message box so the preview already shows the restored
                ' value while the error is on screen.
                PictureBox.Refresh()
                Application.DoEvents()
                MessageBox.Show(Msg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        PictureBox.Refresh()
        Application.DoEvents()
        ' Cleared on every Shown so that a later display without a new pick skips the check.
        m_PickButton = PkrButton.None
    End Sub
    Private Sub BtnPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPickL.Click, BtnPickH.Click, BtnPickP.Click, BtnPickd.Click
        ' The four pick buttons share this handler and are told apart by Name; a name matching
        ' none of them leaves the pick state unchanged.
        Dim ButtonName As String = CType(sender, Infragistics.Win.Misc.UltraButton).Name
        If ButtonName = "BtnPickL" Then
            m_PickButton = PkrButton.Longueur
            ' The current value is captured so Form_Shown can put it back if the picked value is
            ' rejected.
            m_PickHoldValue = m_Longueur
        ElseIf ButtonName = "BtnPickH" Then
            m_PickButton = PkrButton.Hauteur
            m_PickHoldValue = m_Hauteur
        ElseIf ButtonName = "BtnPickP" Then
            m_PickButton = PkrButton.Profondeur
            m_PickHoldValue = m_Profondeur
        ElseIf ButtonName = "BtnPickd" Then
            m_PickButton = PkrButton.DistanceMur
            m_PickHoldValue = m_DistanceMur
        End If
    End Sub
    Private Sub Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click, BtnAppliquer.Click, BtnAnnuler.Click
        Dim ButtonName As String = CType(sender, Infragistics.Win.Misc.UltraButton).Name
        If ButtonName = "BtnOk" Then
            ' Ok commits data through UpdateDatas, then GetValues copies the displayed designation
            ' and dimension texts into the members before SetRegValues saves them. Appliquer saves
            ' the same way without UpdateDatas and stays open, while Annuler closes with nothing
            ' saved.
            UpdateDatas()
            GetValues()
            SetRegValues()
            Me.Close()
        ElseIf ButtonName = "BtnAppliquer" Then
            GetValues()
            SetRegValues()
        ElseIf ButtonName = "BtnAnnuler" Then
            Me.Close()
        End If
    End Sub
    Private Sub BtnSaveCotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveCotes.Click

        ' Ends any pending edit of the bound source so the edited row is committed before a new
        ' row is added.
        BDsAcDatas.EndEdit()
        ' AddNew appends an add-row to band 0 and makes it the active row, which the block below
        ' fills from the current members; selecting tab 1 shows the grid.
        GridCotes.DisplayLayout.Bands(0).AddNew()
        Tab.Tabs(1).Selected = True

        If GridCotes.ActiveRow IsNot Nothing Then

            Dim Row As Infragistics.Win.UltraWinGrid.UltraGridRow = GridCotes.ActiveRow
            ' Cells are filled only when the active row is still the add-row; otherwise Update
            ' just commits whatever row is active.
            If Row.IsAddRow Then
                Row.Cells("Désignation").Value = m_Modèle
                Row.Cells("Longueur").Value = m_Longueur
                Row.Cells("Profondeur").Value = m_Profondeur
                Row.Cells("Hauteur").Value = m_Hauteur
                Row.Cells("DistanceMur").Value = m_DistanceMur
                Row.Cells("Rtype").Value = m_TypeRacc
            End If
            Row.Update()

        End If

        ' DataChanged mirrors the result of UpdateDatas: it is cleared when UpdateDatas returns
        ' True and stays set otherwise, so unsaved data remains flagged.
        If UpdateDatas() Then
            Me.DataChanged = False
        Else
            Me.DataChanged = True
        End If

        ' Re-sorts band 0 so the new row moves to its sorted place.
        GridCotes.DisplayLayout.Bands(0).SortedColumns.RefreshSort(True)

    End Sub
    Private Sub GetRegValues()
        ' Missing settings fall back to Longueur 500, Hauteur 350, Profondeur 47, DistanceMur 30,
        ' prefix "Type :", TypeRacc 12 and OptDimText 2.
        m_Longueur = GetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Longueur", 500, False)
        m_Hauteur = GetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Hauteur", 350, False)
        m_Profondeur = GetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Profondeur", 47, False)
        m_DistanceMur = GetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "DistanceMur", 30, False)
        m_Préfixe = GetRegSZ(REGNET_USER, REGNET_SECTION_RADIATEUR, "PrefixDesign", "Type :", False)
        ' m_Modèle is cleared on every load and SetValues copies it into m_Désignation, so the
        ' Designation read just below is replaced at the first SetValues; with the defaults, the
        ' designation field shows "Type : " followed by nothing.
        m_Modèle = String.Empty
        m_Désignation = GetRegSZ(REGNET_USER, REGNET_SECTION_RADIATEUR, "Designation", String.Empty, False)
        m_TypeRacc = GetRegDWORD(REGNET_USER, REGNET_SECTION_RADIATEUR, "TypeRacc", 12, False)
        m_OptDimText = GetRegDWORD(REGNET_USER, REGNET_SECTION_RADIATEUR, "OptDimText", 2, False)
    End Sub
    Private Sub SetRegValues()
        ' Writes the same keys that GetRegValues reads, so the next first Shown restores them;
        ' m_Modèle is not stored.
        SetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "DistanceMur", m_DistanceMur, False)
        SetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Longueur", m_Longueur, False)
        SetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Hauteur", m_Hauteur, False)
        SetRegDouble(REGNET_USER, REGNET_SECTION_RADIATEUR, "Profondeur", m_Profondeur, False)
        SetRegSZ(REGNET_USER, REGNET_SECTION_RADIATEUR, "PrefixDesign", m_Préfixe, False)
        SetRegSZ(REGNET_USER, REGNET_SECTION_RADIATEUR, "Designation", m_Désignation, False)
        SetRegDWORD(REGNET_USER, REGNET_SECTION_RADIATEUR, "TypeRacc", m_TypeRacc, False)
        SetRegDWORD(REGNET_USER, REGNET_SECTION_RADIATEUR, "OptDimText", m_OptDimText, False)
    End Sub
    Private Sub SetValues()
        ' The flag makes TrackBar_ValueChanged ignore changes while the fields are refilled; it is
        ' cleared on exit, even when the caller (Chp_Validated) had set it itself.
        m_ChpValidatedEvent = True
        ChpLongueur.Text = m_Longueur.ToString
        ChpProfondeur.Text = m_Profondeur.ToString
        ChpHauteur.Text = m_Hauteur.ToString
        ChpDistanceMur.Text = m_DistanceMur.ToString
        ChpPrefix.Text = m_Préfixe
        ' Setting CheckedIndex to a different index can raise OptDimension_ValueChanged, which
        ' stores the same index and calls back into this method.
        OptDimension.CheckedIndex = m_OptDimText

        m_Désignation = m_Modèle
        ' With Longueur 500, Hauteur 350 and Profondeur 47, style 1 gives "500x350x47mm" and style
        ' 2 gives "L=500 H=350 P=47mm"; ToString follows the current culture, so 47.5 shows as
        ' "47,5" under a French culture.
        Select Case m_OptDimText
            Case 0 : m_Dimension = ""
            Case 1 : m_Dimension = m_Longueur.ToString & "x" & m_Hauteur.ToString & "x" & m_Profondeur.ToString & "mm"
            Case 2 : m_Dimension = "L=" & m_Longueur.ToString & " H=" & m_Hauteur.ToString & " P=" & m_Profondeur.ToString & "mm"
        End Select
        ' The designation field shows the prefix, a space and then the designation, so the text
        ' GetValues reads back carries the prefix.
        ChpDésignation.Text = m_Préfixe & " " & m_Désignation
        ChpDimension.Text = m_Dimension
        PictureBox.Refresh()

        m_ChpValidatedEvent = False
    End Sub
    Private Sub GetValues()
        ' Copies the texts back as they stand, possibly edited by hand; nothing is parsed, so
        ' Désignation may contain the prefix.
        m_Désignation = ChpDésignation.Text
        m_Dimension = ChpDimension.Text
    End Sub
    Private Sub Chp_OnValidated(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChpLongueur.OnValidated, ChpHauteur.OnValidated, ChpProfondeur.OnValidated
        Dim C As TextBoxPlus = CType(sender, TextBoxPlus)
        Try
            Dim ChpVal As Double = Convert.ToDouble(C.Text)
            ' Values of zero or below are refused except for a field named ChpA; the empty Then
            ' branch means the value is accepted.
            If (C.Name = "ChpA") OrElse (Not ChpVal <= 0) Then
            Else
                MessageBox.Show("Valeur négative interdite !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
            ' For ChpDistanceMur the value must be at least twice m_Profondeur: with Profondeur
            ' 47, 94 passes and 30 is refused.
            If e.Cancel = False Then
                Select Case C.Name
                    Case "ChpDistanceMur" : If Not ChpVal < (m_Profondeur + m_Profondeur) Then
                        Else : MessageBox.Show("Cette valeur doit être égal ou supérieur à <h + Profondeur> !.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error) : e.Cancel = True
                        End If
                    Case "Chph"
                    Case "ChpProfondeur"
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur :" & Chr(13) & Chr(10) & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try
    End Sub
    Private Sub Chp_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChpLongueur.Validated, ChpHauteur.Validated, ChpProfondeur.Validated, ChpDistanceMur.Validated
        Dim C As TextBoxPlus = CType(sender, TextBoxPlus)
        ' Raising the flag keeps TrackBar_ValueChanged from repainting while the member is stored
        ' and SetValues rebuilds the texts and redraws.
        m_ChpValidatedEvent = True
        Try
            ' A parse failure jumps to the Catch, reports the error and leaves every member
            ' unchanged.
            Dim ChpVal As Double = Convert.ToDouble(C.Text)
            Select Case C.Name
                Case "ChpLongueur" : m_Longueur = ChpVal
                Case "ChpHauteur" : m_Hauteur = ChpVal
                Case "ChpDistanceMur" : m_DistanceMur = ChpVal
                Case "ChpProfondeur" : m_Profondeur = ChpVal
            End Select
            SetValues()
            PictureBox.Refresh()
        Catch ex As Exception
            MessageBox.Show("Erreur :" & Chr(13) & Chr(10) & ex.Message, "Erreur de Validation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Without this line a parse failure would leave the flag True, and TrackBar changes would
        ' stop repainting.
        m_ChpValidatedEvent = False
    End Sub
    Private Function DegToRad(ByVal Value As Double) As Double
        ' Converts degrees to radians: 180 gives π and 90 gives π/2.
        Return Value / 180 * Math.PI
    End Function
    Private Sub TrackBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar.ValueChanged
        ' Changes are ignored while fields are refilled or while m_OptSetAValueChanged is set.
        ' Refresh repaints synchronously, so Draw runs while m_TbValueChanged is True, and the
        ' flag is False again afterwards.
        If m_ChpValidatedEvent OrElse m_OptSetAValueChanged Then
        Else
            m_TbValueChanged = True
            PictureBox.Refresh()
            m_TbValueChanged = False
        End If
    End Sub
    Private Sub Tab_ActiveTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.ActiveTabChangedEventArgs) Handles Tab.ActiveTabChanged
        ' On the "Values" tab the active grid row is highlighted, or the first row if none is
        ' active; an empty grid is left alone.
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
    Private Sub OptScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' RAZ du PictureBox
        PictureBox.Refresh()
    End Sub
    Private Sub ChkMarques_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' RAZ du PictureBox
        PictureBox.Refresh()
    End Sub
    Private Sub OptDimension_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptDimension.ValueChanged
        System.Console.WriteLine("OptDimension_ValueChanged")
        ' Stores the chosen style and rebuilds the dimension text and drawing through SetValues.
        m_OptDimText = OptDimension.CheckedIndex
        SetValues()
    End Sub
    ''' <summary>
    ''' Every repaint rebuilds the figure from the current members; nothing drawn is kept between
    ''' paints.
    ''' </summary>
    Private Sub PictureBox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox.Paint
        ' Création de la figure
        Draw(e)
    End Sub
    Private Function CtrlArguments() As Boolean
        Dim CtrlResult As Boolean = True
        ' Only Longueur and Profondeur, the rectangle's sides, must be positive; Hauteur and
        ' DistanceMur are not checked here.
        If m_Longueur <= 0 Or m_Profondeur <= 0 Then CtrlResult = False
        Return CtrlResult
    End Function
    Public Sub Draw(ByVal e As PaintEventArgs)
        ' When the check fails nothing is drawn and only LblError is shown, and m_PtContour keeps
        ' the corners of the last valid drawing.
        If CtrlArguments() Then
            LblError.Visible = False

            Dim MatriceMove As Drawing2D.Matrix
            Dim TrsfMtx As Drawing2D.Matrix
            ' m_Scale is reset before GetMtxScale computes the fitted factor, which the dimension
            ' lengths below reuse so that they match the drawn rectangle.
            Me.m_Scale = 1
            Dim DrawingPen As New Pen(Color.Black, 2)
            Dim CoteTextPen As New Pen(Color.Black, 1)
            Dim AxeHPen As New Pen(Color.Blue, 1)
            AxeHPen.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
            AxeHPen.DashPattern = New Single() {20, 5, 2, 5}

            ' Dessin de la figure
            Dim FigurePaths(3) As PointF
            FigurePaths(0) = New PointF(0, 0)
            FigurePaths(1) = New PointF(CType(m_Longueur, Single), 0)
            FigurePaths(2) = New PointF(CType(m_Longueur, Single), CType(m_Profondeur, Single))
            FigurePaths(3) = New PointF(0, CType(m_Profondeur, Single))
            ' Stored before any transform, so PtContour stays in model units; AddLines copies the
            ' points, so the transforms below leave this array untouched.
            m_PtContour = FigurePaths

            ' Dessin du contour par rapport à l'origine de l'objet GrFunctions.
            Dim ContourPoints() As PointF
            Dim ObjPath As New Drawing2D.GraphicsPath ' Création d'un chemin
            With ObjPath
                .AddLines(FigurePaths) 'Crée un ligne sur base des points et le referme
                .CloseFigure()
                Dim ContourObj As RectangleF = .GetBounds 'Recupère la box contour de l'objet
                ' Mise de de l'objet englobant à la limite de l'axe du x
                Dim TrlMtx As New Drawing2D.Matrix
                ' Moves the bounding box to the origin; with corner (0,0) and positive sizes the
                ' shift is zero, but it keeps scaling and centring independent of where the points
                ' start.
                TrlMtx.Translate(ContourObj.Left * -1, ContourObj.Top * -1)
                .Transform(TrlMtx) ' Transformation du chemin.
                TrlMtx.Dispose()
                ' Scaling comes first and centring is computed on the scaled bounds; in the other
                ' order the centring offset would be scaled too.
                TrsfMtx = GetMtxScale(PictureBox.Size, .GetBounds)
                .Transform(TrsfMtx) ' Transformationn 
                ContourObj = .GetBounds ' Contour de la figure
                MatriceMove = GetMtxMove(ContourObj) ' Centre la piece dans la PictureBox
                .Transform(MatriceMove)
                ' PathPoints are screen coordinates in the order of FigurePaths: 0 top-left, 1
                ' top-right, 2 bottom-right, 3 bottom-left, with Y growing downward.
                ContourPoints = .PathPoints
                ' Dessin du contour de la piece
                e.Graphics.DrawPath(DrawingPen, ObjPath)
            End With

            'Dimensionnement Longueur
            Dim MidPoint As PointF = GrFunctions.GetMiddlePoint(ContourPoints(0), ContourPoints(1))
            ' The mark sits DistanceMur, scaled, above the middle of edge 0–1: with scale 1,
            ' DistanceMur 30 and midpoint (250,100), it is drawn at (250,70).
            Using RedPen As New Pen(Color.Red, 1), MarquePath As Drawing2D.GraphicsPath = GrFunctions.SetMarque(10, New PointF(MidPoint.X, CType(MidPoint.Y - (m_DistanceMur * m_Scale), Single)), 5, 0)
                e.Graphics.DrawPath(RedPen, MarquePath)
            End Using

            '****************************************************************************************************************************************************
            ' Longueur
            Dim LCote As New CsCote(CType(m_Longueur * m_Scale, Single), 10, 50, 10, ContourPoints(3), 0, Nothing)
            ' Each CsCote gets a length already multiplied by m_Scale so that it spans the drawn
            ' edge: Longueur starts from corner 3 at angle 0, Profondeur from corner 0 at 90, and
            ' the wall distance from MidPoint at 270.
            With LCote
                e.Graphics.DrawPath(CoteTextPen, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                ' Each label is placed at the middle of its dimension line plus fixed pixel
                ' offsets so that the text sits beside the line.
                LblL.Location = GetTxtPoint(LCote.MiddleLcote, -2, -5)
            End With
            '****************************************************************************************************************************************************
            ' Profondeur
            Dim PCote As New CsCote(CType(m_Profondeur * m_Scale, Single), 10, 50, 10, ContourPoints(0), 90, Nothing)
            With PCote
                e.Graphics.DrawPath(CoteTextPen, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                LblP.Location = GetTxtPoint(PCote.MiddleLcote, -15, 0)
            End With
            '****************************************************************************************************************************************************
            ' Dimension de la distance au mur
            Dim dCote As New CsCote(CType(m_DistanceMur * m_Scale, Single), 10, 50, 10, MidPoint, 270, Nothing)
            With dCote
                e.Graphics.DrawPath(CoteTextPen, .SetCote())
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl1)
                e.Graphics.FillPath(Brushes.Red, .GraphicsPath_Fl2)
                Lbld.Location = GetTxtPoint(dCote.MiddleLcote, 15, -20)
            End With
            SetRaccordement(ContourPoints, e)
            ' The pens, path and matrices created above are released here; RedPen and MarquePath
            ' were already released by their Using block.
            DrawingPen.Dispose()
            CoteTextPen.Dispose()
            AxeHPen.Dispose()
            ObjPath.Dispose()
            TrsfMtx.Dispose()
            MatriceMove.Dispose()
        Else
            LblError.Visible = True
        End If
    End Sub
    Private Function GetTxtPoint(ByVal Pt As PointF, ByVal offsetx As Single, ByVal offsety As Single) As Point
        ' CType to Integer rounds to the nearest whole number, with halves going to even: 100.6
        ' with an offset of -2 gives 99.
        Dim x As Integer = CType(Pt.X + offsetx, Integer)
        Dim y As Integer = CType(Pt.Y + offsety, Integer)
        Return New Point(x, y)
    End Function
    Private Function GetMtxMove(ByVal FigBound As RectangleF) As Drawing2D.Matrix

        ' Taille de l'espace ou dessiner la piece
        Dim W As Single = CType(PictureBox.Width, Single)
        Dim H As Single = CType(PictureBox.Height, Single)

        ' Dimension reelle de l'objet
        Dim w1 As Single = CType(FigBound.Width, Single)
        Dim H1 As Single = CType(FigBound.Height, Single)

        'Déplacement de la figure
        Dim MtxMove As New Drawing2D.Matrix
        ' Moves the bounds' top-left corner to the origin and then by half the free space: in a
        ' 400 by 300 box, a 250 by 23.5 figure at (0,0) is shifted by (75, 138.25).
        MtxMove.Translate(FigBound.Left * -1 + (W - w1) / 2, FigBound.Top * -1 + ((H - H1) / 2))

        Return MtxMove
    End Function
    Private Function GetMtxScale(ByVal pSize As Size, ByVal cBounds As RectangleF) As Drawing2D.Matrix

        Dim FigWidth As Single, FigHeight As Single
        ' 150 pixels are kept free across each axis for the dimension lines and labels.
        Const Marge As Integer = 150
        Dim Cx As Single, Cy As Single
        Dim w As Single, h As Single

        FigWidth = Math.Abs(cBounds.Width)
        FigHeight = Math.Abs(cBounds.Height)

        w = PictureBox.Width - Marge
        h = PictureBox.Height - Marge
        Cx = w - (FigWidth)
        Cy = h - (FigHeight)

        Dim TrsfMtx As New Drawing2D.Matrix

        Try
            ' Cx and Cy are the spare pixels on each axis; the axis with less room sets the factor
            ' and the other axis caps it, so the figure fits in (w,h) either way and small figures
            ' are enlarged. In a 400 by 300 box, w=250 and h=150; a 500 by 47 figure gives Cx=-250
            ' and Cy=103, so the factor is 250/500=0.5 and the height of 23.5 fits.
            If Cx >= Cy Then
                ' On modifie la hauteur
                m_Scale = (h / FigHeight) ' Facteur d'echelle
                If FigWidth * (m_Scale) > w Then m_Scale = w / FigWidth ' Facture d'echelle
            Else
                ' On modifie la largeur
                m_Scale = (w / FigWidth) ' Facteur d'echelle
                If FigHeight * (m_Scale) > h Then m_Scale = h / FigHeight ' Facteur d'echelle
            End If

        Catch ex As Exception
            ' Falls back to scale 1 if computing the factor throws.
            m_Scale = 1
        End Try
        TrsfMtx.Scale(m_Scale, m_Scale)
        Return TrsfMtx
    End Function
#End Region

End Class
