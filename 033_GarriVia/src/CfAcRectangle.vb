' A dialog for editing a rectangle's length, width, base point, line type, insertion point and two
' option flags, with a scaled preview of the outline. The values live in private fields exposed as
' properties, and a current-user registry section persists them. The constructor loads the
' registry values into the fields and pushes them into the controls. The pick buttons only record
' in BtnResult which pick was asked for. Apply and OK copy the control states back into the fields
' and write the registry.
Option Compare Text
Imports System.ComponentModel
Imports GaldaNex.TextBoxPlus
Imports SSAcShared26r0.CsAcInteropServicesSub
Imports MelviBex
Imports MelviBex.CsRegistre
Public Class CFAcRectangle
    Inherits System.Windows.Forms.Form

    Public Const REGNET_SECTION_RECTANGLE = "SSRECTANGLE"

    ''' <summary>
    ''' Fraction of the panel used by the preview's longer side, leaving a 10% margin on each side
    ''' once centred: a 200-pixel-wide panel gives 160.
    ''' </summary>
    Const ScaleRectancle As Double = 0.8

    ''' <summary>
    ''' These coordinates are shown in ChpX/ChpY/ChpZ but are not among the values SetRegValues
    ''' writes to the registry.
    ''' </summary>
    Private m_PtBaseX As Double
    Private m_PtBaseY As Double
    Private m_PtBaseZ As Double
    ''' <summary>
    ''' Length and width change from the text boxes only in Chp_Validated; SetRegValues saves these
    ''' fields, not the box text.
    ''' </summary>
    Private m_Longueur As Double
    Private m_Largeur As Double
    Private m_OptTypeLine As rTypeLine
    Private m_OptFenêtre As Boolean
    Private m_OptInsBase As Boolean
    Private m_InsertPoint As rInsertPoint
    ''' <summary>
    ''' Reset to None at the start of every button click, so Apply and OK always leave it None.
    ''' </summary>
    Private m_BtnResult As rBtnResult

    Public Const REG_SECTION_SSDWGCLEANER = "SSDWGCLEANER"

#Region "New() : Initialisation du composant"
    ''' <summary>
    ''' GetRegValues must follow InitializeComponent because it writes into the option buttons and
    ''' text boxes.
    ''' </summary>
    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        GetRegValues()
    End Sub
#End Region

#Region "Déclaration des propriétés"
    ''' <summary>
    ''' Hidden keeps the designer from serializing these into InitializeComponent; each property
    ''' reads or writes its field directly, with no validation and no refresh of the controls.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property PtBaseX() As Double
        Get
            Return m_PtBaseX
        End Get
        Set(ByVal Value As Double)
            m_PtBaseX = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property PtBaseY() As Double
        Get
            Return m_PtBaseY
        End Get
        Set(ByVal Value As Double)
            m_PtBaseY = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property PtBaseZ() As Double
        Get
            Return m_PtBaseZ
        End Get
        Set(ByVal Value As Double)
            m_PtBaseZ = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Largeur() As Double
        Get
            Return m_Largeur
        End Get
        Set(ByVal Value As Double)
            m_Largeur = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Longueur() As Double
        Get
            Return m_Longueur
        End Get
        Set(ByVal Value As Double)
            m_Longueur = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property OptionLigne() As rTypeLine
        Get
            Return m_OptTypeLine
        End Get
        Set(ByVal Value As rTypeLine)
            m_OptTypeLine = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property OptionFenêtre() As Boolean
        Get
            Return m_OptFenêtre
        End Get
        Set(ByVal Value As Boolean)
            m_OptFenêtre = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property OptionInsBase() As Boolean
        Get
            Return m_OptInsBase
        End Get
        Set(ByVal Value As Boolean)
            m_OptInsBase = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property InsertPoint() As rInsertPoint
        Get
            Return m_InsertPoint
        End Get
        Set(ByVal Value As rInsertPoint)
            m_InsertPoint = Value
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property BtnResult() As rBtnResult
        Get
            Return m_BtnResult
        End Get
        Set(ByVal Value As rBtnResult)
            m_BtnResult = Value
        End Set
    End Property
#End Region

#Region "Dessin du rectange dans le controle réctangle"

    ''' <summary>
    ''' Drawing done through CreateGraphics is not retained, so the preview is redrawn whenever the
    ''' form regains activation.
    ''' </summary>
    Private Sub CFAcRectangle_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetRectangle()
    End Sub

    Private Sub CFRectangle_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Processes pending window messages first, so the panel's own pending paint runs before
        ' SetRectangle draws over it.
        Application.DoEvents()
        ' Every non-None case refills the controls from the fields, which may have been set
        ' through the properties; None keeps what GetRegValues loaded.
        Select Case m_BtnResult
            Case rBtnResult.PickFenêtre, rBtnResult.PickPointBase
                SetValues()
            Case rBtnResult.PickLongueur, rBtnResult.PickLargueur
                SetValues()
            Case rBtnResult.None
        End Select
        SetRectangle()
        OptCE.TabStop = False
    End Sub

    ''' <summary>
    ''' Both boxes are read whichever one was validated, so the preview always reflects the pair.
    ''' </summary>
    Private Sub Chp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpLongueur.Validated, ChpLargeur.Validated
        m_Longueur = CDbl(ChpLongueur.Value)
        m_Largeur = CDbl(ChpLargeur.Value)
        SetRectangle()
    End Sub

    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPickLongueur.Click, _
                                                                                      BtnPickLargeur.Click, _
                                                                                      BtnPickPointBase.Click, _
                                                                                      BtnAppliquer.Click, _
                                                                                      BtnFenêtre.Click, _
                                                                                      BtnOk.Click
        Dim X = CType(sender, Infragistics.Win.Misc.UltraButton)
        m_BtnResult = rBtnResult.None
        ' Dispatch is on the control's Name string, and Option Compare Text makes the match
        ' case-insensitive; renaming a button in the designer drops it out of every case.
        Select Case X.Name
            Case "BtnAppliquer"
                ' Apply and OK take the same path: control states go into the fields, then into
                ' the registry.
                SetRegValues()
                Exit Sub
            Case "BtnOk"
                SetRegValues()
                Exit Sub
            Case "BtnPickLongueur"
                m_BtnResult = rBtnResult.PickLongueur
                Exit Sub
            Case "BtnPickLargeur"
                m_BtnResult = rBtnResult.PickLargueur
                Exit Sub
            Case "BtnPickPointBase"
                m_BtnResult = rBtnResult.PickPointBase
                Exit Sub
            Case "BtnFenêtre"
                m_BtnResult = rBtnResult.PickFenêtre
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' While OptInsBase is checked, the coordinate boxes show the stored point but cannot be edited
    ''' or picked.
    ''' </summary>
    Private Sub OptInsBase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptInsBase.CheckedChanged
        m_OptInsBase = OptInsBase.Checked
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString
        ChpX.Enabled = Not m_OptInsBase
        ChpY.Enabled = Not m_OptInsBase
        ChpZ.Enabled = Not m_OptInsBase
        BtnPickPointBase.Enabled = Not m_OptInsBase
    End Sub

    Private Sub OptFenêtre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptFenêtre.CheckedChanged
        m_OptFenêtre = OptFenêtre.Checked
    End Sub

    ''' <summary>
    ''' Fields flow into controls here; only the displayed text is rounded, while the fields keep
    ''' full precision.
    ''' </summary>
    Private Sub SetValues()
        'Point de base
        ChpX.Text = m_PtBaseX.ToString
        ChpY.Text = m_PtBaseY.ToString
        ChpZ.Text = m_PtBaseZ.ToString
        ChpX.Enabled = Not m_OptInsBase
        ChpY.Enabled = Not m_OptInsBase
        ChpZ.Enabled = Not m_OptInsBase
        BtnPickPointBase.Enabled = Not m_OptInsBase
        'Dimensions longueur / largeur
        Dim Precision As Integer = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("LUPREC"))
        ChpLongueur.Text = Math.Round(m_Longueur, Precision).ToString
        ChpLargeur.Text = Math.Round(m_Largeur, Precision).ToString
        ' Any other rTypeLine value leaves both line-type radio buttons as they were.
        Select Case m_OptTypeLine
            Case rTypeLine.Ligne : OptLine.Checked = True
            Case rTypeLine.Polyline : OptPolyLine.Checked = True
        End Select
        OptFenêtre.Checked = m_OptFenêtre
        ' Assigning Checked raises OptInsBase_CheckedChanged only when the value actually changes.
        OptInsBase.Checked = m_OptInsBase
    End Sub

    ''' <summary>
    ''' If neither line-type button is checked, m_OptTypeLine keeps its previous value; the
    ''' insertion point is read back from the radio grid.
    ''' </summary>
    Private Sub SetRegValues()
        If OptLine.Checked Then m_OptTypeLine = rTypeLine.Ligne
        If OptPolyLine.Checked Then m_OptTypeLine = rTypeLine.Polyline
        m_OptFenêtre = OptFenêtre.Checked
        m_OptInsBase = OptInsBase.Checked
        m_InsertPoint = GetInsPoint()
        ' Doubles are stored as text with ToString, so the saved form follows the current culture.
        SetRegSZ(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "Longueur", m_Longueur.ToString, False)
        SetRegSZ(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "Largeur", m_Largeur.ToString, False)
        SetRegDWORD(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptTypeLine", m_OptTypeLine, False)
        SetRegBOOL(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptFenêtre", m_OptFenêtre, False)
        SetRegBOOL(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptInsBase", m_OptInsBase, False)
        SetRegDWORD(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "InsertPoint", m_InsertPoint, False)
    End Sub

    Private Sub GetRegValues()
        ' If any read fails, the remaining fields keep their earlier values and a message is
        ' shown.
        Try
            ' The returned string is converted implicitly to Double, so the "10" default yields
            ' 10.0.
            m_Longueur = GetRegSZ(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "Longueur", "10", False)
            m_Largeur = GetRegSZ(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "Largeur", "10", False)
            m_OptTypeLine = GetRegDWORD(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptTypeLine", 1, False)
            m_OptFenêtre = GetRegBOOL(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptFenêtre", True)
            m_OptInsBase = GetRegBOOL(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "OptInsBase", True)
            m_InsertPoint = GetRegDWORD(RegRootKey.HkeyCurrentUser, REGNET_SECTION_RECTANGLE, "InsertPoint", 0, False)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
        ' These run even after a failed read, so the controls show whatever mix of loaded and
        ' earlier values the fields hold.
        SetInsPoint()
        SetValues()
    End Sub

    ''' <summary>
    ''' The checks run in order and a later match overrides an earlier one; if no button is checked,
    ''' PtCentre is returned.
    ''' </summary>
    Private Function GetInsPoint() As rInsertPoint
        Dim InsPt As rInsertPoint = rInsertPoint.PtCentre
        If OptCE.Checked = True Then InsPt = rInsertPoint.PtCentre
        If OptBG.Checked = True Then InsPt = rInsertPoint.PtBasGauche
        If OptMG.Checked = True Then InsPt = rInsertPoint.PtMillieuGauche
        If OptHG.Checked = True Then InsPt = rInsertPoint.PtHautGauche
        If OptMH.Checked = True Then InsPt = rInsertPoint.PtMilieuHaut
        If OptHD.Checked = True Then InsPt = rInsertPoint.PtHautDroite
        If OptMD.Checked = True Then InsPt = rInsertPoint.PtMillieuDroite
        If OptBD.Checked = True Then InsPt = rInsertPoint.PtBasDroite
        If OptMB.Checked = True Then InsPt = rInsertPoint.PtMilieuBas
        Return InsPt
    End Function

    ''' <summary>
    ''' A stored value matching no case leaves every insertion-point button unchanged.
    ''' </summary>
    Private Sub SetInsPoint()
        Select Case m_InsertPoint
            Case rInsertPoint.PtCentre : OptCE.Checked = True
            Case rInsertPoint.PtBasGauche : OptBG.Checked = True
            Case rInsertPoint.PtMilieuBas : OptMB.Checked = True
            Case rInsertPoint.PtBasDroite : OptBD.Checked = True
            Case rInsertPoint.PtHautGauche : OptHG.Checked = True
            Case rInsertPoint.PtMilieuHaut : OptMH.Checked = True
            Case rInsertPoint.PtHautDroite : OptHD.Checked = True
            Case rInsertPoint.PtMillieuGauche : OptMG.Checked = True
            Case rInsertPoint.PtMillieuDroite : OptMD.Checked = True
        End Select
    End Sub

    Private Sub SetRectangle()
        ' Assigning the Double product to Integer rounds it; a 200×150 panel gives 160 and 120.
        Dim ScaleRecW As Integer = Panel1.Width * ScaleRectancle
        Dim ScaleRecH As Integer = Panel1.Height * ScaleRectancle
        Dim MySizeRec As Size = New Size()
        Using MyPen = New System.Drawing.Pen(System.Drawing.Color.Black, 2)
        ' Both dimensions zero clears the panel and draws nothing; if only one is zero, Ratio
        ' becomes 0 and the outline collapses to a line.
        If (m_Longueur = 0) And (m_Largeur = 0) Then
            Panel1.Refresh()
            Exit Sub
        End If
        Dim Ratio As Double
        ' The longer dimension takes its full scaled span and the other shrinks by Ratio: with
        ' Longueur 20 and Largeur 10 on a 200×150 panel, Ratio is 0.5 and the size is 160×60.
        If m_Longueur = m_Largeur Then
            MySizeRec.Width = ScaleRecW
            MySizeRec.Height = ScaleRecH
        ElseIf m_Longueur > m_Largeur Then
            Ratio = m_Largeur / m_Longueur
            MySizeRec.Width = ScaleRecW
            MySizeRec.Height = ScaleRecH * Ratio
        Else
            Ratio = m_Longueur / m_Largeur
            MySizeRec.Height = ScaleRecH
            MySizeRec.Width = ScaleRecW * Ratio
        End If
        ' Refresh erases the old outline synchronously, so it must come before drawing; drawing
        ' first would have the new outline wiped.
        Panel1.Refresh()
        ' Centres the outline: for 160×60 in 200×150 the corner is (100−80, 75−30) = (20, 45).
        Dim MyPoint As New Point(Panel1.Width / 2 - MySizeRec.Width / 2, Panel1.Height / 2 - MySizeRec.Height / 2)
        Dim MyRectangle As New Rectangle(MyPoint, MySizeRec)
        ' This drawing lives only until the panel next repaints, which is why activation,
        ' validation and double-click all redraw it.
        Using MyGraphics = Panel1.CreateGraphics
            MyGraphics.DrawRectangle(MyPen, MyRectangle)
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Double-clicking restores the preview after something has repainted the panel over it.
    ''' </summary>
    Private Sub Panel1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.DoubleClick
        SetRectangle()
    End Sub

#End Region

End Class
