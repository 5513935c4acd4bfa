' Lets the user pick a drawing style by clicking one of nineteen preview pictures, choose a corner
' orientation and an AutoCAD colour index, and exposes the choice through properties the caller
' sets before showing the form and reads after it hides. The style fields and the picture box
' names match one to one: GetPbBsi turns the fields into the name to highlight when the form is
' shown, and PictureBox_Click turns a clicked name back into the fields. Orientation is held as
' two mirror flags; SetOrientation and SetMirror convert between the flags and the orientation
' value, and each orientation or colour change ends in SetIndexColor, which reloads every preview,
' flips it and repaints its coloured pixels. OK, Enter and Escape hide the form rather than close
' it, so the same instance and its state stay readable. Option Compare Text makes the name
' comparisons in the Select Case blocks case-insensitive.
Option Compare Text


Imports LorbeNia
Imports GarriVia
Imports ObnoTia.CsSSFunctionTools
Imports MelviBex


Public Class CFBsiStyle

    Private m_BsiStyle As BsiStyle
    Private m_BseStyle As BseStyle
    ''' <summary>
    ''' Kept in step with m_MirrorX and m_MirrorY: SetOrientation derives the flags from it and
    ''' SetMirror derives it back from the flags.
    ''' </summary>
    Private m_BsInOrientation As BsInOrientation
    Private m_NbBoucleExt As Integer
    ''' <summary>
    ''' Number of outer borders; the picture box names cover 0, 1 and 2, and GetPbBsi finds no
    ''' picture for any other count.
    ''' </summary>
    Private m_NbBordExt As Integer
    ''' <summary>
    ''' True for the two east orientations; GetBaseImage reads it to flip the previews horizontally.
    ''' </summary>
    Private m_MirrorX As Boolean
    ''' <summary>
    ''' True for the two north orientations; GetBaseImage reads it to flip the previews vertically.
    ''' </summary>
    Private m_MirrorY As Boolean
    ''' <summary>
    ''' An index of 0 means the previews are drawn in the layer colour held in m_LayerColorIndex.
    ''' </summary>
    Private m_BsColorIndex As Short
    Private m_LayerColorIndex As Short
    ''' <summary>
    ''' Name of the picture box currently highlighted in red, or empty when none is; Shown,
    ''' PictureBox_Click and MouseLeave all read it to restore or keep the highlight.
    ''' </summary>
    Private m_PbSelectedName As String
    Private m_Lmax As Double
    Private m_DistanceMur As Double
    ''' <summary>
    ''' Factor between DistanceMur and the value shown in ChpDistanceMur.
    ''' </summary>
    Private m_ScaleFactor As Double
    Private m_InsUnits As Autodesk.AutoCAD.DatabaseServices.UnitsValue


    Public Property StyleBsi() As BsiStyle
        Get
            Return m_BsiStyle
        End Get
        Set(ByVal Value As BsiStyle)
            m_BsiStyle = Value
        End Set
    End Property
    Public Property StyleBse() As BseStyle
        Get
            Return m_BseStyle
        End Get
        Set(ByVal Value As BseStyle)
            m_BseStyle = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting the orientation also sets the mirror flags and reloads and recolours every preview
    ''' through SetOrientation.
    ''' </summary>
    Public Property InOrientation() As BsInOrientation
        Get
            Return m_BsInOrientation
        End Get
        Set(ByVal Value As BsInOrientation)
            m_BsInOrientation = Value
            SetOrientation()
        End Set
    End Property
    Public Property NbBordExt() As Integer
        Get
            Return m_NbBordExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBordExt = Value
        End Set
    End Property
    Public Property NbBoucleExt() As Integer
        Get
            Return m_NbBoucleExt
        End Get
        Set(ByVal Value As Integer)
            m_NbBoucleExt = Value
        End Set
    End Property
    Public Property LayerColorIndex() As Short
        Get
            Return m_LayerColorIndex
        End Get
        Set(ByVal Value As Short)
            m_LayerColorIndex = Value
            ' Only indexes 1 to 255 are treated as a real layer colour; anything else shows a
            ' transparent button and leaves the previews as they are.
            If m_LayerColorIndex > 0 And m_LayerColorIndex < 256 Then
                ' Button 0 stands for "use the layer colour", so it is painted with that colour.
                BtnColorIndex_0.Appearance.BackColor = CsAcColor.ACIToSysColor(m_LayerColorIndex)
                ' The previews follow the style colour when one is set; an index of 0 lets the new
                ' layer colour show through.
                If m_BsColorIndex = 0 Then SetIndexColor(m_LayerColorIndex) Else SetIndexColor(m_BsColorIndex)
            Else
                BtnColorIndex_0.Appearance.BackColor = Color.Transparent
            End If
        End Set
    End Property
    Public Property BsColorIndex() As Short
        Get
            Return m_BsColorIndex
        End Get
        Set(ByVal Value As Short)
            m_BsColorIndex = Value
            ' Writing the editor value raises ChpColorIndex_ValueChanged, which recolours the
            ' previews.
            ChpColorIndex.Value = m_BsColorIndex
        End Set
    End Property
    Public Property Lmax() As Double
        Get
            Return ChpLMax.Value
        End Get
        Set(ByVal Value As Double)
            ChpLMax.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' The editor holds the value multiplied by ScaleFactor, so ScaleFactor must be set before
    ''' either accessor; for example with a factor of 10, setting 5 shows 50 and reading 50 gives
    ''' back 5. With a factor of 0 the getter divides by zero.
    ''' </summary>
    Public Property DistanceMur() As Double
        Get
            Return CDbl(ChpDistanceMur.Value) / m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            ChpDistanceMur.Value = Value * m_ScaleFactor
        End Set
    End Property
    Public Property ScaleFactor() As Double
        Get
            Return m_ScaleFactor
        End Get
        Set(ByVal Value As Double)
            m_ScaleFactor = Value
        End Set
    End Property
    Public Property InsUnits() As Autodesk.AutoCAD.DatabaseServices.UnitsValue
        Get
            Return m_InsUnits
        End Get
        Set(ByVal Value As Autodesk.AutoCAD.DatabaseServices.UnitsValue)
            m_InsUnits = Value
        End Set
    End Property
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

    End Sub
    Private Sub CFBsStyle_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Lets pending paint messages run so the form is drawn before the highlight and units are
        ' changed.
        Application.DoEvents()
        ' The form is hidden rather than closed, so a result left over from the previous showing
        ' is cleared here.
        Me.DialogResult = Windows.Forms.DialogResult.None
        ' Whitens the box highlighted at the previous showing, since the style fields may have
        ' been changed by the caller since then.
        If m_PbSelectedName <> String.Empty Then Me.Controls(m_PbSelectedName).BackColor = Color.White
        m_PbSelectedName = String.Empty
        Dim ctl As Control
        ' GetPbBsi returns Nothing for a style with no matching picture, and then no box is
        ' highlighted and the selection stays empty.
        ctl = GetPbBsi()
        If Not ctl Is Nothing Then
            ctl.BackColor = Color.Red
            m_PbSelectedName = ctl.Name
        End If
        SetInsUnits()
    End Sub
    Private Sub SetInsUnits()
        ' Each metric unit gets a maximum equal to one metre: 1000 mm, 100 cm, 10 dm or 1 m.
        ' Inches, feet and miles fall into empty cases and keep whatever maximum and format the
        ' editor already has.
        Select Case m_InsUnits
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Undefined, Autodesk.AutoCAD.DatabaseServices.UnitsValue.Millimeters
                With ChpDistanceMur
                    .MaxValue = 1000
                    .FormatString = "0.00 mm"
                End With
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Centimeters
                With ChpDistanceMur
                    .MaxValue = 100
                    .FormatString = "0.00 cm"
                End With
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Decimeters
                With ChpDistanceMur
                    .MaxValue = 10
                    .FormatString = "0.00 dm"
                End With
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Meters
                With ChpDistanceMur
                    .MaxValue = 1
                    .FormatString = "0.00 m"
                End With
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Inches
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Feet
            Case Autodesk.AutoCAD.DatabaseServices.UnitsValue.Miles
        End Select

    End Sub

    ''' <summary>
    ''' Builds the picture box name from the style, the border count and, for one or two borders,
    ''' the outer style; for example Verticale with 2 borders and Colimasson_H gives
    ''' "PbBsi_VH_2EX_COL". Controls looks only at the form's direct children and returns Nothing
    ''' for an unknown name.
    ''' </summary>
    Private Function GetPbBsi() As Control
        Select Case m_BsiStyle
            Case BsiStyle.Horizontal
                ' With no border the outer style is ignored, so a single picture covers every
                ' BseStyle.
                If m_NbBordExt = 0 Then
                    GetPbBsi = Controls("PbBsi_H")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Standard_H Then
                    GetPbBsi = Controls("PbBsi_HH_1EX_STD")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Colimasson_H Then
                    GetPbBsi = Controls("PbBsi_HH_1EX_COL")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Standard_H Then
                    GetPbBsi = Controls("PbBsi_HH_2EX_STD")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Colimasson_H Then
                    GetPbBsi = Controls("PbBsi_HH_2EX_COL")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Standard_V Then
                    GetPbBsi = Controls("PbBsi_HV_1EX_STD")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Colimasson_V Then
                    GetPbBsi = Controls("PbBsi_HV_1EX_COL")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Standard_V Then
                    GetPbBsi = Controls("PbBsi_HV_2EX_STD")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Colimasson_V Then
                    GetPbBsi = Controls("PbBsi_HV_2EX_COL")
                End If
            Case BsiStyle.Verticale
                If m_NbBordExt = 0 Then
                    GetPbBsi = Controls("PbBsi_V")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Standard_H Then
                    GetPbBsi = Controls("PbBsi_VH_1EX_STD")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Colimasson_H Then
                    GetPbBsi = Controls("PbBsi_VH_1EX_COL")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Standard_H Then
                    GetPbBsi = Controls("PbBsi_VH_2EX_STD")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Colimasson_H Then
                    GetPbBsi = Controls("PbBsi_VH_2EX_COL")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Standard_V Then
                    GetPbBsi = Controls("PbBsi_VV_1EX_STD")
                End If
                If m_NbBordExt = 1 And m_BseStyle = BseStyle.Colimasson_V Then
                    GetPbBsi = Controls("PbBsi_VV_1EX_COL")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Standard_V Then
                    GetPbBsi = Controls("PbBsi_VV_2EX_STD")
                End If
                If m_NbBordExt = 2 And m_BseStyle = BseStyle.Colimasson_V Then
                    GetPbBsi = Controls("PbBsi_VV_2EX_COL")
                End If
            ' Colimasson has a picture only for 0 borders; any other count falls through and the
            ' function returns Nothing.
            Case BsiStyle.Colimasson
                If m_NbBordExt = 0 Then
                    GetPbBsi = Controls("PbBsi_COL")
                End If
            Case BsiStyle.None
                GetPbBsi = Nothing
        End Select
    End Function
    ''' <summary>
    ''' Inverse of GetPbBsi: each picture name sets the style fields that GetPbBsi would map back to
    ''' that same name.
    ''' </summary>
    Private Sub PictureBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PbBsi_H.Click, PbBsi_HH_1EX_STD.Click, PbBsi_HH_1EX_COL.Click, PbBsi_HH_2EX_STD.Click, PbBsi_HH_2EX_COL.Click, PbBsi_VH_1EX_COL.Click, PbBsi_VH_1EX_STD.Click, PbBsi_VH_2EX_STD.Click, PbBsi_VH_2EX_COL.Click, PbBsi_COL.Click, PbBsi_V.Click, PbBsi_VV_1EX_STD.Click, PbBsi_VV_1EX_COL.Click, PbBsi_VV_2EX_STD.Click, PbBsi_VV_2EX_COL.Click, PbBsi_HV_1EX_STD.Click, PbBsi_HV_1EX_COL.Click, PbBsi_HV_2EX_STD.Click, PbBsi_HV_2EX_COL.Click
        Dim pb As PictureBox
        pb = CType(sender, PictureBox)
        Dim PbName As String
        PbName = pb.Name
        ' Only the old highlight is cleared; the clicked box is already red from MouseHover and
        ' stays red because MouseLeave skips the selected name.
        If m_PbSelectedName <> String.Empty Then Me.Controls(m_PbSelectedName).BackColor = Color.White

        Select Case PbName
            Case Is = "PbBsi_H"
                m_BsiStyle = BsiStyle.Horizontal
                ' Pictures without an outer border leave m_BseStyle as it was, since it is not
                ' read when the border count is 0.
                m_NbBordExt = 0
            Case Is = "PbBsi_HH_1EX_STD"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Standard_H
                m_NbBordExt = 1
            Case Is = "PbBsi_HH_1EX_COL"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Colimasson_H
                m_NbBordExt = 1
            Case Is = "PbBsi_HH_2EX_STD"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Standard_H
                m_NbBordExt = 2
            Case Is = "PbBsi_HH_2EX_COL"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Colimasson_H
                m_NbBordExt = 2
            Case Is = "PbBsi_HV_1EX_STD"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Standard_V
                m_NbBordExt = 1
            Case Is = "PbBsi_HV_1EX_COL"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Colimasson_V
                m_NbBordExt = 1
            Case Is = "PbBsi_HV_2EX_STD"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Standard_V
                m_NbBordExt = 2
            Case Is = "PbBsi_HV_2EX_COL"
                m_BsiStyle = BsiStyle.Horizontal
                m_BseStyle = BseStyle.Colimasson_V
                m_NbBordExt = 2
            Case Is = "PbBsi_V"
                m_BsiStyle = BsiStyle.Verticale
                m_NbBordExt = 0
            Case Is = "PbBsi_VH_1EX_STD"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Standard_H
                m_NbBordExt = 1
            Case Is = "PbBsi_VH_1EX_COL"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Colimasson_H
                m_NbBordExt = 1
            Case Is = "PbBsi_VH_2EX_STD"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Standard_H
                m_NbBordExt = 2
            Case Is = "PbBsi_VH_2EX_COL"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Colimasson_H
                m_NbBordExt = 2
            Case Is = "PbBsi_VV_1EX_STD"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Standard_V
                m_NbBordExt = 1
            Case Is = "PbBsi_VV_1EX_COL"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Colimasson_V
                m_NbBordExt = 1
            Case Is = "PbBsi_VV_2EX_STD"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Standard_V
                m_NbBordExt = 2
            Case Is = "PbBsi_VV_2EX_COL"
                m_BsiStyle = BsiStyle.Verticale
                m_BseStyle = BseStyle.Colimasson_V
                m_NbBordExt = 2
            Case Is = "PbBsi_COL"
                m_BsiStyle = BsiStyle.Colimasson
                m_NbBordExt = 0
            ' Not reached by the handled picture boxes, whose names all have a case above; any
            ' other sender falls back to horizontal with no border.
            Case Else
                m_BsiStyle = BsiStyle.Horizontal
                m_NbBordExt = 0
        End Select
        m_PbSelectedName = pb.Name
        StatusBar.Panels("NbBordExt").Text = "NbExt : " & m_NbBordExt.ToString
        ' The loop count is only displayed here; nothing in this handler changes it.
        StatusBar.Panels("NbBoucleExt").Text = "NbbExt : " & m_NbBoucleExt.ToString
    End Sub
    Private Sub PbVerticale_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PbBsi_H.MouseHover, PbBsi_HH_1EX_STD.MouseHover, PbBsi_HH_1EX_COL.MouseHover, PbBsi_HH_2EX_STD.MouseHover, PbBsi_HH_2EX_COL.MouseHover, PbBsi_VH_1EX_COL.MouseHover, PbBsi_VH_1EX_STD.MouseHover, PbBsi_VH_2EX_STD.MouseHover, PbBsi_VH_2EX_COL.MouseHover, PbBsi_COL.MouseHover, PbBsi_V.MouseHover, PbBsi_VV_1EX_STD.MouseHover, PbBsi_VV_1EX_COL.MouseHover, PbBsi_VV_2EX_STD.MouseHover, PbBsi_VV_2EX_COL.MouseHover, PbBsi_HV_1EX_STD.MouseHover, PbBsi_HV_1EX_COL.MouseHover, PbBsi_HV_2EX_STD.MouseHover, PbBsi_HV_2EX_COL.MouseHover
        Dim pb As PictureBox
        pb = CType(sender, PictureBox)
        ' The status bar shows the picture's tooltip while the mouse rests on it.
        StatusBar.Panels("Status").Text = ToolTip.GetToolTip(pb)
        pb.BackColor = Color.Red
    End Sub
    Private Sub PbVerticale_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles PbBsi_H.MouseLeave, PbBsi_HH_1EX_STD.MouseLeave, PbBsi_HH_1EX_COL.MouseLeave, PbBsi_HH_2EX_STD.MouseLeave, PbBsi_HH_2EX_COL.MouseLeave, PbBsi_VH_1EX_COL.MouseLeave, PbBsi_VH_1EX_STD.MouseLeave, PbBsi_VH_2EX_STD.MouseLeave, PbBsi_VH_2EX_COL.MouseLeave, PbBsi_COL.MouseLeave, PbBsi_V.MouseLeave, PbBsi_VV_1EX_STD.MouseLeave, PbBsi_VV_1EX_COL.MouseLeave, PbBsi_VV_2EX_STD.MouseLeave, PbBsi_VV_2EX_COL.MouseLeave, PbBsi_HV_1EX_STD.MouseLeave, PbBsi_HV_1EX_COL.MouseLeave, PbBsi_HV_2EX_STD.MouseLeave, PbBsi_HV_2EX_COL.MouseLeave
        Dim pb As PictureBox
        pb = CType(sender, PictureBox)
        StatusBar.Panels("Status").Text = String.Empty
        ' The selected box keeps its red highlight; every other box goes back to white.
        If pb.Name <> m_PbSelectedName Then pb.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' The form only receives these keys while it has focus itself or while KeyPreview is on.
    ''' </summary>
    Private Sub CFBsiStyle_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DialogResult = Windows.Forms.DialogResult.OK
                ' Hiding keeps the instance alive so the caller can read DialogResult and the
                ' properties afterwards.
                Me.Hide()
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Hide()
        End Select
    End Sub
    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Resets to the unmirrored south-west orientation. No Handles clause is attached to it here.
    ''' </summary>
    Private Sub LblMirror_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m_MirrorX = False
        m_MirrorY = False
        SetMirror()
    End Sub

    ''' <summary>
    ''' The compass corner decides the flags: an east corner mirrors in X and a north corner mirrors
    ''' in Y, so south-west is the unmirrored image.
    ''' </summary>
    Private Sub ButtonMoveLeft_ClickButtonArea(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BtnInNordEst.Click, BtnInSudEst.Click, BtnInSudOuest.Click, BtnInNordOuest.Click
        Dim ctr As Infragistics.Win.Misc.UltraButton
        ctr = CType(Sender, Infragistics.Win.Misc.UltraButton)
        Select Case ctr.Name
            Case Is = "BtnInNordEst"
                m_MirrorX = True
                m_MirrorY = True
            Case Is = "BtnInSudEst"
                m_MirrorX = True
                m_MirrorY = False
            Case Is = "BtnInSudOuest"
                m_MirrorX = False
                m_MirrorY = False
            Case Is = "BtnInNordOuest"
                m_MirrorX = False
                m_MirrorY = True
        End Select
        SetMirror()
    End Sub
    ''' <summary>
    ''' Sets the orientation and the status bar from the mirror flags. SetIndexColor then reloads every
    ''' preview from resources in that orientation, so flips never stack on an image that was
    ''' already flipped.
    ''' </summary>
    Private Sub SetMirror()
        ' The four tests cover every combination of the two flags, so exactly one of them sets the
        ' orientation and the status bar text, where -1 marks a mirrored axis.
        If m_MirrorX = False And m_MirrorY = False Then
            m_BsInOrientation = BsInOrientation.Sud_Ouest
            StatusBar.Panels("Mirror_X").Text = "MX = 1"
            StatusBar.Panels("Mirror_Y").Text = "MY = 1"
        End If
        If m_MirrorX = True And m_MirrorY = False Then
            m_BsInOrientation = BsInOrientation.Sud_Est
            StatusBar.Panels("Mirror_X").Text = "MX = -1"
            StatusBar.Panels("Mirror_Y").Text = "MY = 1"
        End If
        If m_MirrorX = False And m_MirrorY = True Then
            m_BsInOrientation = BsInOrientation.Nord_Ouest
            StatusBar.Panels("Mirror_X").Text = "MX = 1"
            StatusBar.Panels("Mirror_Y").Text = "MY = -1"
        End If
        If m_MirrorX = True And m_MirrorY = True Then
            m_BsInOrientation = BsInOrientation.Nord_Est
            StatusBar.Panels("Mirror_X").Text = "MX = -1"
            StatusBar.Panels("Mirror_Y").Text = "MY = -1"
        End If
        ' SetIndexColor reloads each preview in the new orientation, then recolours it, because the
        ' reload brings back the resource colours. An index of 0 falls back to the layer colour.
        If m_BsColorIndex = 0 Then SetIndexColor(m_LayerColorIndex) Else SetIndexColor(m_BsColorIndex)

    End Sub
    ''' <summary>
    ''' Maps the orientation back onto the mirror flags. Any other orientation value leaves the
    ''' flags as they were, and SetMirror then resets the orientation from those flags.
    ''' </summary>
    Private Sub SetOrientation()
        If m_BsInOrientation = BsInOrientation.Sud_Ouest Then
            m_MirrorX = False
            m_MirrorY = False
        ElseIf m_BsInOrientation = BsInOrientation.Sud_Est Then
            m_MirrorX = True
            m_MirrorY = False
        ElseIf m_BsInOrientation = BsInOrientation.Nord_Ouest Then
            m_MirrorX = False
            m_MirrorY = True
        ElseIf m_BsInOrientation = BsInOrientation.Nord_Est Then
            m_MirrorX = True
            m_MirrorY = True
        End If
        SetMirror()
    End Sub
    Private Sub ChpColorIndex_EditorButtonClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.EditorButtonEventArgs) Handles ChpColorIndex.EditorButtonClick
        ' The dialog offers only the AutoCAD Color Index tab, with ByBlock and ByLayer available.
        Dim AcColorDialog As New Autodesk.AutoCAD.Windows.ColorDialog
        Try
            With AcColorDialog
                .SetDialogTabs(Autodesk.AutoCAD.Windows.ColorDialog.ColorTabs.ACITab)
                .IncludeByBlockByLayer = True
                ' The dialog result is not checked; the colour is read afterwards whatever button
                ' closed it.
                .ShowDialog()
                If Not .Color Is Nothing Then
                    ' Keeps 0 to 255 only; ByLayer is index 256 in AutoCAD and is left out, while
                    ' ByBlock is 0 and so falls back to the layer colour.
                    If .Color.ColorIndex >= 0 And .Color.ColorIndex <= 255 Then
                        m_BsColorIndex = .Color.ColorIndex
                        ChpColorIndex.Value = m_BsColorIndex
                        If m_BsColorIndex = 0 Then SetIndexColor(m_LayerColorIndex) Else SetIndexColor(m_BsColorIndex)
                    End If
                End If
            End With
        Catch ex As Exception
            ' Any failure from the dialog is shown to the user rather than passed to the caller.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub BtnColorIndex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnColorIndex_0.Click, BtnColorIndex_1.Click, BtnColorIndex_2.Click, BtnColorIndex_3.Click, BtnColorIndex_4.Click, BtnColorIndex_5.Click, BtnColorIndex_6.Click, BtnColorIndex_7.Click
        Dim btn As Infragistics.Win.Misc.UltraButton
        btn = CType(sender, Infragistics.Win.Misc.UltraButton)

        ' The index comes from the last character of the button name, so BtnColorIndex_3 gives 3
        ' and BtnColorIndex_0 gives 0, which means layer colour.
        m_BsColorIndex = CType(btn.Name.Substring(btn.Name.Length - 1), Short)
        ChpColorIndex.Value = m_BsColorIndex
        If m_BsColorIndex = 0 Then
            SetIndexColor(m_LayerColorIndex)
        Else
            SetIndexColor(m_BsColorIndex)
        End If

    End Sub
    ''' <summary>
    ''' Works on the form's direct child picture boxes only. Each one gets a fresh oriented image
    ''' from resources, and the old image is disposed once it is replaced; boxes with no resource
    ''' keep their current image and are recoloured from it.
    ''' </summary>
    Public Sub SetIndexColor(ByVal ColorIndex As Short)
        Dim ctl As Control
        Dim pb As PictureBox
        For Each ctl In Controls
            If TypeOf (ctl) Is PictureBox Then
                pb = CType(ctl, PictureBox)
                ' Recolouring starts from the resource image in the current orientation, so an
                ' earlier white, silver or black colour does not stick.
                Dim BaseImage As Image = GetBaseImage(pb)
                If Not BaseImage Is Nothing Then
                    Dim OldImage As Image = pb.Image
                    pb.Image = BaseImage
                    If Not OldImage Is Nothing Then OldImage.Dispose()
                End If
                ' Indexes 7 and 255 are drawn in black so the preview stays visible against the
                ' white background.
                If ColorIndex = 7 Or ColorIndex = 255 Then
                    SetColor(pb, Color.Black)
                Else
                    SetColor(pb, CsAcColor.ACIToSysColor(ColorIndex))
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' The preview's resource image in the current orientation. The resource name is the PictureBox
    ''' name without its two-letter "Pb" prefix, so a renamed picture box keeps the image it has.
    ''' </summary>
    Private Function GetBaseImage(ByVal pb As PictureBox) As Image
        Dim Img As Image
        ' Substring(2) drops the "Pb" prefix, so "PbBsi_VH_1EX_COL" looks up "Bsi_VH_1EX_COL".
        Img = My.Resources.ResourceManager.GetObject(pb.Name.Substring(2))
        If Img Is Nothing Then Return Nothing
        ' Both mirrors equal a half turn; X alone flips left to right; Y alone uses a half turn
        ' plus an X flip, which together flip the image top to bottom.
        If m_MirrorX And m_MirrorY Then
            Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
        ElseIf m_MirrorX Then
            Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
        ElseIf m_MirrorY Then
            Img.RotateFlip(RotateFlipType.Rotate180FlipX)
        End If
        Return Img
    End Function
    ''' <summary>
    ''' Rebuilds the image pixel by pixel: exact white, silver and black pixels are copied, and
    ''' every other pixel, including transparent or blended edge pixels, takes NewColor. The image
    ''' must be a Bitmap for the cast to succeed.
    ''' </summary>
    Public Sub SetColor(ByVal pb As PictureBox, ByVal NewColor As Color)
        Dim cntX As Integer
        Dim cntY As Integer
        Dim bitmap As Bitmap
        bitmap = CType(pb.Image, Bitmap)
        If Not bitmap Is Nothing Then
            Dim RedirectBitmap As New Bitmap(bitmap.Size.Width, bitmap.Size.Height)
            For cntY = 0 To bitmap.Size.Height - 1
                For cntX = 0 To bitmap.Size.Width - 1
                    ' Colours are compared by their full ARGB value, so a pixel matches only when
                    ' alpha and all three channels are equal.
                    If bitmap.GetPixel(cntX, cntY).ToArgb = Color.White.ToArgb Then
                        RedirectBitmap.SetPixel(cntX, cntY, Color.White)
                    ElseIf bitmap.GetPixel(cntX, cntY).ToArgb = Color.Silver.ToArgb Then
                        RedirectBitmap.SetPixel(cntX, cntY, Color.Silver)
                    ElseIf bitmap.GetPixel(cntX, cntY).ToArgb = Color.Black.ToArgb Then
                        RedirectBitmap.SetPixel(cntX, cntY, Color.Black)
                    Else
                        RedirectBitmap.SetPixel(cntX, cntY, NewColor)
                    End If
                Next
            Next
            pb.Image = CType(RedirectBitmap, Image)
            ' The replaced bitmap is disposed after the new one is assigned, so the picture box
            ' never holds a disposed image.
            bitmap.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Also raised when code assigns ChpColorIndex.Value, so previews get recoloured from the
    ''' editor value. An index of 0 falls back to the layer colour.
    ''' </summary>
    Private Sub ChpColorIndex_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChpColorIndex.ValueChanged
        ' The editor value is used directly, so it is the same index that BsColorIndex, the colour
        ' dialog and the colour buttons write into it.
        If ChpColorIndex.Value = 0 Then SetIndexColor(m_LayerColorIndex) Else SetIndexColor(ChpColorIndex.Value)
    End Sub

End Class
