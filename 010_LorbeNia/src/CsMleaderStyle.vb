' Asks the user for a style name prefix and an integer scale, then builds an annotative
' multileader style named prefix plus scale, with all its sizes multiplied by scale/100. The
' command prompts first, then CreateMlTextStyle fills an in-memory MLeaderStyle and passes it to
' CsMleader.CreateMLeaderStyle to store it. The prefix and scale the user gave are then written to
' the registry, and the next run offers them as defaults.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports MelviBex
Imports TelreNex

Public Class CsMleaderStyle
    ''' <summary>
    ''' Registry section under CurrentUser that holds the remembered "Prefix" and "Scale" values for
    ''' this command.
    ''' </summary>
    Public Const REGNET_SECTION_MLADERSTYLE As String = "SSMLADERSTYLE"
    <CommandMethod("SSCREATEMLEADERSTYLE")>
    Public Sub CreateMLStyle()
        Dim aedDoc As Autodesk.AutoCAD.ApplicationServices.Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim aedEditor As Editor = aedDoc.Editor
        Dim EUSTYLE As String = ""
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor
        Dim Scale As Integer = 1
        Try

            aedEditor.WriteMessage(vbCrLf + "Création d'un style de ligne de repère")
            'mise en place des slider
            Dim ps_options As New PromptStringOptions(vbCrLf + "Prefix Style ")
            ' Pressing Enter accepts the prefix remembered from the last run, or "STANDARD_" if
            ' none was stored; any status other than OK ends the command without creating
            ' anything.
            ps_options.UseDefaultValue = True
            ps_options.DefaultValue = CsRegistre.GetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_MLADERSTYLE, "Prefix", "STANDARD_", False)
            Dim Resultst As PromptResult = aedEditor.GetString(ps_options)
            Select Case Resultst.Status
                Case PromptStatus.OK
                    EUSTYLE = Resultst.StringResult
                Case Else
                    Exit Sub
            End Select
            Dim pio_options As New PromptIntegerOptions(vbCrLf + "Echelle du Style")
            ' Only positive integers are accepted, and Enter takes the remembered scale, which is
            ' 100 the first time.
            pio_options.AllowZero = False
            pio_options.AllowNegative = False
            pio_options.AllowNone = True
            pio_options.DefaultValue = CsRegistre.GetRegDWORD(RegRootKey.CurrentUser, REGNET_SECTION_MLADERSTYLE, "Scale", 100, False)
            pio_options.LowerLimit = 1
            pio_options.UseDefaultValue = True
            Dim RES As PromptIntegerResult = aedEditor.GetInteger(pio_options)
            Select Case RES.Status
                Case PromptStatus.OK
                    Scale = RES.Value
                Case Else
                    Exit Sub
            End Select
            ' For example, prefix "STANDARD_" and scale 50 give the style name "STANDARD_50" and
            ' TextScale 0.5, because "/" in VB divides as Double, not as integer.
            Dim FinalName As String = EUSTYLE + Scale.ToString
            Dim TextScale As Double = (Scale / 100)
            ' The style uses the current text style, and the registry values below are written
            ' whatever Boolean this returns; only an AutoCAD exception thrown before them skips
            ' the writes.
            CreateMlTextStyle(FinalName, CsTextStyle.GetCurrentIdTextStyle, TextScale)
            CsRegistre.SetRegSZ(RegRootKey.CurrentUser, REGNET_SECTION_MLADERSTYLE, "Prefix", EUSTYLE, False)
            CsRegistre.SetRegDWORD(RegRootKey.CurrentUser, REGNET_SECTION_MLADERSTYLE, "Scale", Scale, False)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            aedEditor.WriteMessage("*Error SSCREATEMLEADERSTYLE*")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the result of CsMleader.CreateMLeaderStyle for the filled style, or False if an
    ''' AutoCAD exception is thrown while setting it up.
    ''' </summary>
    Public Shared Function CreateMlTextStyle(StyleName As String, TextStyleId As ObjectId, Scale As Double) As Boolean
        Dim aedDoc As Autodesk.AutoCAD.ApplicationServices.Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim aedEditor As Editor = aedDoc.Editor
        Dim NewMlStyle As New MLeaderStyle
        Try
            With NewMlStyle
                .LeaderLineType = LeaderType.StraightLeader
                .LeaderLineWeight = LineWeight.ByLayer
                ' Colour index 256 is ByLayer, so leader lines, and text further down, take the
                ' layer's colour.
                .LeaderLineColor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, 256)
                ' The base sizes are multiplied by Scale: with Scale 0.5, ArrowSize, BreakSize and
                ' LandingGap are 25, and DoglegLength and TextHeight are 50.
                .ArrowSize = 50 * Scale
                .Annotative = AnnotativeStates.True
                .BreakSize = 50 * Scale
                .DoglegLength = 100 * Scale
                .EnableBlockRotation = False
                .EnableBlockScale = True
                .EnableDogleg = True
                .FirstSegmentAngleConstraint = AngleConstraint.None
                .EnableLanding = True
                .LandingGap = 50 * Scale
                .MaxLeaderSegmentsPoints = 2
                .SecondSegmentAngleConstraint = AngleConstraint.None
                ' The style's own scale stays at 1 because the size values above and below already
                ' include Scale.
                .Scale = 1
                .DefaultMText = New MText
                .EnableFrameText = False
                .TextAlignmentType = TextAlignmentType.RightAlignment
                .TextAngleType = TextAngleType.HorizontalAngle
                .TextAttachmentType = TextAttachmentType.AttachmentBottomOfTop
                .TextColor = Autodesk.AutoCAD.Colors.Color.FromColorIndex(Autodesk.AutoCAD.Colors.ColorMethod.ByAci, 256)
                .TextHeight = 100 * Scale
                .TextStyleId = TextStyleId
                ' Both leader directions get the same bottom-of-top attachment, so text sits the
                ' same way whether the leader runs left or right.
                .SetTextAttachmentType(TextAttachmentType.AttachmentBottomOfTop, LeaderDirectionType.LeftLeader)
                .SetTextAttachmentType(TextAttachmentType.AttachmentBottomOfTop, LeaderDirectionType.RightLeader)
            End With
            Return CsMleader.CreateMLeaderStyle(StyleName, NewMlStyle)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            aedEditor.WriteMessage(vbCrLf + "CreateEuEtiStyle *Error*")
            Return False
        End Try

    End Function
End Class
