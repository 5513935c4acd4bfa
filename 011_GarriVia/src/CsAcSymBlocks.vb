' Provides AutoCAD commands that draw pipe-diameter figures in model space: an arc or full circle
' with two crossing axis lines, an elbow variant that adds an open rectangular outline, and the
' insertion of named blocks scaled by a diameter. Each drawing command checks the licence, reads
' its defaults from the HKEY_CURRENT_USER section SSELEMENTS, and calls a matching Set function.
' That function prompts through GetReal and GetPoint, appends the new entities in one transaction,
' records the picked center in m_cPoint and returns the new ObjectIds. The command then passes
' those IDs and that center to CsAcCmd.AcRotate. Every accepted value is written back to the
' registry so it becomes the next default. Option Compare Text makes the keyword comparisons in
' SSDI case-insensitive.
Option Compare Text

Imports LorbeNia
Imports MelviBex
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

''' <summary>
''' The class has instance command methods, so AutoCAD keeps one instance per document. m_cPoint and
''' DefDiType are therefore remembered separately for each open drawing.
''' </summary>
Public Class CsAcSymBlocks
    ''' <summary>
    ''' Registry section shared by every command here. Key names decide which commands share
    ''' defaults: DDiametre and DCoude read the same DD* keys.
    ''' </summary>
    Private Const REG_SECTION_SSELEMENTS As String = "SSELEMENTS"

    ''' <summary>
    ''' Center picked by the last successful SetDDiametre, Setdiametre or SetDCoude call. The
    ''' calling command reads it right afterwards as the AcRotate base point, so the Set call must
    ''' come first.
    ''' </summary>
    Private m_cPoint As Point3d
    ''' <summary>
    ''' Last keyword chosen in SSDI, offered as that prompt's default next time. It starts at the
    ''' plain diameter type.
    ''' </summary>
    Private DefDiType As String = "Diamètre"

    ''' <summary>
    ''' Shows the options form modally and returns once the dialog closes; nothing else here reads
    ''' the dialog result.
    ''' </summary>
    <CommandMethod("SSDOPTION")> Public Sub SSDoptions()

        ' Every command first checks the licence and does nothing at all when the check fails.
        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub

        Dim oOptForm As New CFAcOptElements
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(oOptForm)
        Dim DlgRes As DialogResult = oOptForm.DialogResult

    End Sub

    <CommandMethod("SSDDIAMETRE")>
    Public Sub DDiametre()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcEd As Editor = AcDoc.Editor

        ' Registry values come back as strings and are converted to Double implicitly, using the
        ' current culture. Defaults when a key is absent: 50 percent of arc, axis factor 1.2,
        ' linetype scale 0.1.
        Dim reg_DDPercentArc As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDPercentArc", "50", False)
        Dim PercentArc As Double = reg_DDPercentArc

        Dim reg_DDAxeFactor As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDAxeFactor", "1.2", False)
        Dim AxeFactor As Double = reg_DDAxeFactor

        Dim reg_DDLtScale As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDLtScale", "0.1", False)
        Dim LinetypeScale As Double = reg_DDLtScale

        ' SetDDiametre returns an empty collection on cancel or on an AutoCAD error. Exiting here
        ' keeps AcRotate from running with no entities or with a stale m_cPoint.
        Dim l_Ids As ObjectIdCollection = Me.SetDDiametre(PercentArc, AxeFactor, LinetypeScale)
        If l_Ids Is Nothing OrElse l_Ids.Count <= 0 Then
            Exit Sub
        End If

        ' The collection is copied into a plain array because SelectionSet.FromObjectIds takes an
        ' ObjectId array.
        Dim p_ArrayId(l_Ids.Count - 1) As ObjectId
        For i As Integer = 0 To l_Ids.Count - 1
            p_ArrayId.SetValue(l_Ids.Item(i), i)
        Next

        ' The entities are already committed by SetDDiametre, so the selection set refers to
        ' database objects. m_cPoint holds the center picked during that call.
        CsAcCmd.AcRotate(SelectionSet.FromObjectIds(p_ArrayId), m_cPoint, 0, "Rotation", False, 1S)

    End Sub

    ''' <summary>
    ''' Prompts for a diameter and a center, then draws an arc covering PercentArc percent of a
    ''' circle plus a vertical and a horizontal axis line through the center. It returns their IDs
    ''' in the order arc, vertical line, horizontal line, or an empty collection when the user
    ''' cancels or an AutoCAD exception occurs.
    ''' </summary>
    Public Function SetDDiametre(ByVal PercentArc As Double, ByVal AxeFactor As Double, ByVal LinetypeScale As Double) As ObjectIdCollection

        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcCurDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcCurEd As Editor = AcCurDoc.Editor
        ' The transaction is opened before any prompt and committed even when a prompt is
        ' cancelled. In that case it simply commits with nothing added.
        Dim AcTrans As Transaction = AcCurDb.TransactionManager.StartTransaction

        ' The DDiamètre key is also read and written by SetDCoude, so a diameter entered in either
        ' command becomes the default for both.
        Dim reg_ddiametre As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDiamètre", "100", False)
        Dim oValue As Double = reg_ddiametre
        ' GetReal refuses zero and negative input, so RadiusCal below is always positive.
        Dim AcPromptDiam As PromptDoubleResult = GetReal(vbNewLine & "Spécifiez un diamètre /", oValue)
        Dim DiamCal, RadiusCal As Double
        Dim pPt As Point3d
        Dim p_zAxis As Vector3d = New Vector3d(0, 0, 1)

        Dim l_Ids As ObjectIdCollection = New ObjectIdCollection

        Try
            Select Case AcPromptDiam.Status
                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                    oValue = AcPromptDiam.Value
                    Dim SValue As String = oValue.ToString
                    ' The diameter is saved as soon as it is accepted. If the user then cancels
                    ' the center prompt, the new value still becomes the default. ToString uses
                    ' the current culture, which matches the implicit conversion used when it is
                    ' read back.
                    CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDiamètre", SValue, False)
                    DiamCal = oValue
                    RadiusCal = DiamCal / 2

                    Dim AcPromptPt As New PromptPointOptions(vbNewLine & "Spécifiez le centre du diamètre : ") With {.AllowNone = True}
                    Dim AcPromptPtRes As PromptPointResult = AcCurEd.GetPoint(AcPromptPt)
                    Select Case AcPromptPtRes.Status
                        Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                            pPt = AcPromptPtRes.Value
                            m_cPoint = pPt
                            Dim dStartParameter As Double
                            Dim dEndParameter As Double
                            ' The arc is centered on the negative X direction and spans PercentArc
                            ' percent of a full turn, since end minus start equals
                            ' 2π·PercentArc/100. Example: 25 gives a start of 3π/4 (135°) and an
                            ' end of 5π/4 (225°), a 90° arc. 50 gives π/2 to 3π/2, the left half.
                            If (PercentArc > 0) And (PercentArc < 100) Then
                                dStartParameter = Math.PI - (((Math.PI / 100) * PercentArc))
                                dEndParameter = (2.0 * Math.PI) - dStartParameter
                            Else
                                dStartParameter = Math.PI / 2
                                dEndParameter = (2.0 * Math.PI) - dStartParameter
                            End If

                            ' With the normal along +Z, the angles are measured counterclockwise
                            ' from the X axis, so the arc runs from its start angle through 180°
                            ' to its end angle.
                            Dim AcArc As New Arc(pPt, p_zAxis, RadiusCal, dStartParameter, dEndParameter)

                            ' Each axis line is 2·RadiusCal·AxeFactor long and centered on pPt.
                            ' Example: diameter 100 with factor 1.2 gives radius 50 and lines from
                            ' −60 to +60, so each line extends 10 units past the arc on each side.
                            Dim pAxeYP As Point3d = New Point3d(pPt.X, pPt.Y + (RadiusCal * AxeFactor), pPt.Z)
                            Dim pAxeYM As Point3d = New Point3d(pPt.X, pPt.Y - (RadiusCal * AxeFactor), pPt.Z)
                            Dim pAxeXP As Point3d = New Point3d(pPt.X + (RadiusCal * AxeFactor), pPt.Y, pPt.Z)
                            Dim pAxeXM As Point3d = New Point3d(pPt.X - (RadiusCal * AxeFactor), pPt.Y, pPt.Z)
                            Dim AcLine1 As New Line(pAxeYP, pAxeYM)
                            Dim AcLine2 As New Line(pAxeXP, pAxeXM)

                            ' SSAXE is loaded from SELREVEL.lin only when the drawing lacks it. If
                            ' both fail, the axes keep their default linetype and LinetypeScale is
                            ' not applied.
                            Dim bLtExist As Boolean = False
                            If CsLineType.ExistLineType("SSAXE") Then
                                bLtExist = True
                            ElseIf CsLineType.LoadLineType("SSAXE", "SELREVEL.lin").IsValid Then
                                bLtExist = True
                            End If
                            If bLtExist Then
                                AcLine1.Linetype = "SSAXE"
                                AcLine1.LinetypeScale = LinetypeScale
                                AcLine2.Linetype = "SSAXE"
                                AcLine2.LinetypeScale = LinetypeScale
                            End If

                            ' The entities go into model space of the working database, whichever
                            ' layout is current.
                            Dim AcBt As BlockTable = AcTrans.GetObject(AcCurDb.BlockTableId, OpenMode.ForWrite)
                            Dim AcBtr As BlockTableRecord = AcTrans.GetObject(AcBt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                            ' AppendEntity supplies the IDs, and AddNewlyCreatedDBObject then
                            ' hands the new objects to the transaction. Both steps are needed
                            ' before Commit for the entities to persist.
                            l_Ids.Add(AcBtr.AppendEntity(AcArc))
                            l_Ids.Add(AcBtr.AppendEntity(AcLine1))
                            l_Ids.Add(AcBtr.AppendEntity(AcLine2))
                            AcTrans.AddNewlyCreatedDBObject(AcArc, True)
                            AcTrans.AddNewlyCreatedDBObject(AcLine1, True)
                            AcTrans.AddNewlyCreatedDBObject(AcLine2, True)

                        Case Else

                    End Select

                Case Else

            End Select
            AcTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetDDiamètre Error" & vbNewLine & ex.Message, "SetDDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AcTrans.Abort()
            l_Ids.Clear()
        Finally
            ' Disposal runs on every path, including exceptions this Catch does not handle.
            If (Not AcTrans Is Nothing) Then AcTrans.Dispose()
        End Try

        Return l_Ids


    End Function

    ''' <summary>
    ''' Full-circle version of DDiametre. It uses its own registry keys (DAxeFactor, DLtScale and,
    ''' inside Setdiametre, Diamètre), so its defaults are independent of the DD* commands.
    ''' </summary>
    <CommandMethod("SSDIAMETRE")>
    Public Sub Diametre()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcEd As Editor = AcDoc.Editor

        Dim reg_DAxeFactor As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DAxeFactor", "1.2", False)
        Dim AxeFactor As Double = reg_DAxeFactor

        Dim reg_DLtScale As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DLtScale", "0.1", False)
        Dim LinetypeScale As Double = reg_DLtScale

        ' An empty result means cancel or error. In that case no rotation happens and m_cPoint is
        ' not used.
        Dim oArrayId As ObjectIdCollection = Me.Setdiametre(AxeFactor, LinetypeScale)
        If oArrayId Is Nothing OrElse oArrayId.Count <= 0 Then Exit Sub

        Dim p_ArrayId(oArrayId.Count - 1) As ObjectId
        For i As Integer = 0 To oArrayId.Count - 1
            p_ArrayId.SetValue(oArrayId.Item(i), i)
        Next

        CsAcCmd.AcRotate(SelectionSet.FromObjectIds(p_ArrayId), m_cPoint, 0, "Rotation", False, 1S)

    End Sub

    ''' <summary>
    ''' Same flow as SetDDiametre, but it draws a full circle of the entered diameter instead of a
    ''' partial arc. It returns the IDs in the order circle, vertical line, horizontal line, or an
    ''' empty collection on cancel or error.
    ''' </summary>
    Public Function Setdiametre(ByVal AxeFactor As Double, ByVal LinetypeScale As Double) As ObjectIdCollection

        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcCurDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcCurEd As Editor = AcCurDoc.Editor
        Dim AcTrans As Transaction = AcCurDb.TransactionManager.StartTransaction

        ' Reads the key Diamètre, not DDiamètre, so the default diameter here is kept apart from
        ' SetDDiametre and SetDCoude.
        Dim reg_diametre As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "Diamètre", "100", False)
        Dim oValue As Double = reg_diametre
        Dim AcPromptDiam As PromptDoubleResult = GetReal(vbNewLine & "Spécifiez un diamètre /", oValue)
        Dim DiamCal, RadiusCal As Double
        Dim pPt As Point3d
        Dim p_zAxis As Vector3d = New Vector3d(0, 0, 1)

        Dim l_Ids As ObjectIdCollection = New ObjectIdCollection

        Try
            Select Case AcPromptDiam.Status
                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                    oValue = AcPromptDiam.Value
                    Dim SValue As String = oValue.ToString
                    CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "Diamètre", SValue, False)
                    DiamCal = oValue
                    RadiusCal = DiamCal / 2

                    Dim AcPromptPt As New PromptPointOptions(vbNewLine & "Spécifiez le centre du demi-diamètre : ") With {.AllowNone = True}
                    Dim AcPromptPtRes As PromptPointResult = AcCurEd.GetPoint(AcPromptPt)
                    Select Case AcPromptPtRes.Status
                        Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                            pPt = AcPromptPtRes.Value
                            m_cPoint = pPt
                            ' The circle lies in a plane normal to +Z through the picked point, so
                            ' its elevation follows pPt.Z.
                            Dim ACircle As New Circle(pPt, p_zAxis, RadiusCal)

                            Dim pAxeYP As Point3d = New Point3d(pPt.X, pPt.Y + (RadiusCal * AxeFactor), pPt.Z)
                            Dim pAxeYM As Point3d = New Point3d(pPt.X, pPt.Y - (RadiusCal * AxeFactor), pPt.Z)
                            Dim pAxeXP As Point3d = New Point3d(pPt.X + (RadiusCal * AxeFactor), pPt.Y, pPt.Z)
                            Dim pAxeXM As Point3d = New Point3d(pPt.X - (RadiusCal * AxeFactor), pPt.Y, pPt.Z)
                            Dim AcLine1 As New Line(pAxeYP, pAxeYM)
                            Dim AcLine2 As New Line(pAxeXP, pAxeXM)

                            ' Same SSAXE lookup and load fallback as in SetDDiametre.
                            Dim bLtExist As Boolean = False
                            If CsLineType.ExistLineType("SSAXE") Then
                                bLtExist = True
                            ElseIf CsLineType.LoadLineType("SSAXE", "SELREVEL.lin").IsValid Then
                                bLtExist = True
                            End If
                            If bLtExist Then
                                AcLine1.Linetype = "SSAXE"
                                AcLine1.LinetypeScale = LinetypeScale
                                AcLine2.Linetype = "SSAXE"
                                AcLine2.LinetypeScale = LinetypeScale
                            End If

                            Dim AcBt As BlockTable = AcTrans.GetObject(AcCurDb.BlockTableId, OpenMode.ForWrite)
                            Dim AcBtr As BlockTableRecord = AcTrans.GetObject(AcBt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                            l_Ids.Add(AcBtr.AppendEntity(ACircle))
                            l_Ids.Add(AcBtr.AppendEntity(AcLine1))
                            l_Ids.Add(AcBtr.AppendEntity(AcLine2))
                            AcTrans.AddNewlyCreatedDBObject(ACircle, True)
                            AcTrans.AddNewlyCreatedDBObject(AcLine1, True)
                            AcTrans.AddNewlyCreatedDBObject(AcLine2, True)

                        Case Else

                    End Select

                Case Else

            End Select
            AcTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetDiamètre Error" & vbNewLine & ex.Message, "GetDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AcTrans.Abort()
            l_Ids.Clear()
        Finally
            If (Not AcTrans Is Nothing) Then AcTrans.Dispose()
        End Try

        Return l_Ids


    End Function

    ''' <summary>
    ''' Reuses the DDAxeFactor and DDLtScale keys of DDiametre, so changing them affects both
    ''' commands.
    ''' </summary>
    <CommandMethod("SSDCOUDE")>
    Public Sub DCoude()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcEd As Editor = AcDoc.Editor

        Dim reg_DDAxeFactor As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDAxeFactor", "1.2", False)
        Dim AxeFactor As Double = reg_DDAxeFactor

        Dim reg_DDLtScale As Object = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDLtScale", "0.1", False)
        Dim LinetypeScale As Double = reg_DDLtScale

        Dim l_ids As ObjectIdCollection = Me.SetDCoude(AxeFactor, LinetypeScale)
        If l_ids Is Nothing OrElse l_ids.Count <= 0 Then
            Exit Sub
        End If

        Dim p_ArrayId(l_ids.Count - 1) As ObjectId
        For i As Integer = 0 To l_ids.Count - 1
            p_ArrayId.SetValue(l_ids.Item(i), i)
        Next

        CsAcCmd.AcRotate(SelectionSet.FromObjectIds(p_ArrayId), m_cPoint, 0, "Rotation", False, 1S)

    End Sub

    ''' <summary>
    ''' Draws an elbow figure: the left half circle, a vertical axis line, a horizontal axis line
    ''' reaching lValue to the right, and a three-segment polyline extending the half circle into a
    ''' rectangle lValue long. There are three prompts (diameter, length, center). Cancelling any
    ''' one of them commits an empty transaction and returns no IDs.
    ''' </summary>
    Public Function SetDCoude(ByVal AxeFactor As Double, ByVal LinetypeScale As Double) As ObjectIdCollection

        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcCurDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcCurEd As Editor = AcCurDoc.Editor
        Dim AcTrans As Transaction = AcCurDb.TransactionManager.StartTransaction

        Dim oValue As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDiamètre", 100, False)
        Dim AcPromptDiam As PromptDoubleResult = GetReal(vbNewLine & "Spécifiez un diamètre /", oValue)
        Dim DiamCal, RadiusCal As Double
        Dim pPt As Point3d
        Dim p_zAxis As Vector3d = New Vector3d(0, 0, 1)

        Dim l_Ids As ObjectIdCollection = New ObjectIdCollection

        Try
            Select Case AcPromptDiam.Status
                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                    oValue = AcPromptDiam.Value
                    CsRegistre.SetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DDiamètre", oValue.ToString, False)
                    DiamCal = oValue
                    RadiusCal = DiamCal / 2

                    ' The length default is kept under DCOUDE, 100 when the key is absent. GetReal
                    ' again refuses zero and negative lengths.
                    Dim lValue As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DCOUDE", 100, False)
                    Dim AcPromptCoudeDist As PromptDoubleResult = GetReal(vbNewLine & "Spécifiez une longueur /", lValue)
                    Select Case AcPromptCoudeDist.Status
                        Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                            lValue = AcPromptCoudeDist.Value
                            ' The length is stored before the center is picked, so it persists
                            ' even if the center prompt is cancelled.
                            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DCOUDE", lValue, False)
                            Dim AcPromptPt As New PromptPointOptions(vbNewLine & "Spécifiez le centre du diamètre : ") With {.AllowNone = True}
                            Dim AcPromptPtRes As PromptPointResult = AcCurEd.GetPoint(AcPromptPt)
                            Select Case AcPromptPtRes.Status
                                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                                    pPt = AcPromptPtRes.Value
                                    m_cPoint = pPt
                                    ' The half circle is fixed here: from 90° to 270°, so
                                    ' StartPoint is the top of the circle and EndPoint the bottom.
                                    Dim dStartParameter As Double = Math.PI / 2
                                    Dim dEndParameter As Double = (2.0 * Math.PI) - dStartParameter
                                    Dim AcArc As New Arc(pPt, p_zAxis, RadiusCal, dStartParameter, dEndParameter)

                                    Dim pAxeYP As Point3d = New Point3d(pPt.X, pPt.Y + (RadiusCal * AxeFactor), pPt.Z)
                                    Dim pAxeYM As Point3d = New Point3d(pPt.X, pPt.Y - (RadiusCal * AxeFactor), pPt.Z)
                                    ' The horizontal axis is asymmetric. It runs from lValue right
                                    ' of the center to RadiusCal·AxeFactor left of it. Example:
                                    ' diameter 100, length 200 and factor 1.2 give a line from
                                    ' X+200 to X−60.
                                    Dim pAxeXP As Point3d = New Point3d(pPt.X + lValue, pPt.Y, pPt.Z)
                                    Dim pAxeXM As Point3d = New Point3d(pPt.X - (RadiusCal * AxeFactor), pPt.Y, pPt.Z)
                                    Dim AcLine1 As New Line(pAxeYP, pAxeYM)
                                    Dim AcLine2 As New Line(pAxeXP, pAxeXM)

                                    ' Vertices: the top of the arc, the point lValue to its right,
                                    ' the point DiamCal below that, and the bottom of the arc.
                                    ' With the center at (0,0), diameter 100 and length 200, that
                                    ' is (0,50), (200,50), (200,−50), (0,−50).
                                    Dim pAcLwPl As New Polyline
                                    Dim pPt2D1, pPt2D2, pPt2D3, pPt2D4 As Point2d
                                    pPt2D1 = New Point2d(AcArc.StartPoint.X, AcArc.StartPoint.Y)
                                    pPt2D2 = New Point2d(AcArc.StartPoint.X + lValue, AcArc.StartPoint.Y)
                                    ' Subtracting DiamCal from the start Y lands on the arc end Y,
                                    ' because the start and end of a half circle differ by exactly
                                    ' the diameter.
                                    pPt2D3 = New Point2d(AcArc.StartPoint.X + lValue, AcArc.StartPoint.Y - DiamCal)
                                    pPt2D4 = New Point2d(AcArc.EndPoint.X, AcArc.EndPoint.Y)
                                    ' Zero bulge and widths make every segment straight and thin.
                                    ' The polyline is left open, so its ends meet the arc instead
                                    ' of closing across the center.
                                    pAcLwPl.AddVertexAt(0, pPt2D1, 0, 0, 0)
                                    pAcLwPl.AddVertexAt(1, pPt2D2, 0, 0, 0)
                                    pAcLwPl.AddVertexAt(2, pPt2D3, 0, 0, 0)
                                    pAcLwPl.AddVertexAt(3, pPt2D4, 0, 0, 0)

                                    Dim bLtExist As Boolean = False
                                    If CsLineType.ExistLineType("SSAXE") Then
                                        bLtExist = True
                                    ElseIf CsLineType.LoadLineType("SSAXE", "SELREVEL.lin").IsValid Then
                                        bLtExist = True
                                    End If
                                    If bLtExist Then
                                        AcLine1.Linetype = "SSAXE"
                                        AcLine1.LinetypeScale = LinetypeScale
                                        AcLine2.Linetype = "SSAXE"
                                        AcLine2.LinetypeScale = LinetypeScale
                                    End If

                                    Dim AcBt As BlockTable = AcTrans.GetObject(AcCurDb.BlockTableId, OpenMode.ForWrite)
                                    Dim AcBtr As BlockTableRecord = AcTrans.GetObject(AcBt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                                    ' Four IDs are returned here, in the order arc, vertical line,
                                    ' horizontal line, polyline.
                                    l_Ids.Add(AcBtr.AppendEntity(AcArc))
                                    l_Ids.Add(AcBtr.AppendEntity(AcLine1))
                                    l_Ids.Add(AcBtr.AppendEntity(AcLine2))
                                    l_Ids.Add(AcBtr.AppendEntity(pAcLwPl))

                                    AcTrans.AddNewlyCreatedDBObject(AcArc, True)
                                    AcTrans.AddNewlyCreatedDBObject(AcLine1, True)
                                    AcTrans.AddNewlyCreatedDBObject(AcLine2, True)
                                    AcTrans.AddNewlyCreatedDBObject(pAcLwPl, True)

                                Case Else

                            End Select

                        Case Else

                    End Select

                Case Else

            End Select
            AcTrans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetDDiamètre Error" & vbNewLine & ex.Message, "SetDDiamètre", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AcTrans.Abort()
            l_Ids.Clear()
        Finally
            If (Not AcTrans Is Nothing) Then AcTrans.Dispose()
        End Try

        Return l_Ids


    End Function

    ''' <summary>
    ''' Asks for a diameter type by keyword, remembers the choice in DefDiType, and inserts the
    ''' matching block through SetSSDI.
    ''' </summary>
    <CommandMethod("SSDI")>
    Public Sub SSDI()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcEd As Editor = AcDoc.Editor

        Dim DI As Double = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DIdiamètre", "100", False)

        Dim BlocName As String = ""
        Try
            ' In AutoCAD keywords the capital letters form the typed abbreviation. DIamètre_double
            ' and MOntée_45 can therefore be picked with DI and MO without clashing with Diamètre
            ' and Montée.
            Dim AcBlkPromptType As PromptKeywordOptions = New PromptKeywordOptions(vbNewLine & "Type de Diamètre : ")
            With AcBlkPromptType
                .Keywords.Add("Diamètre")
                .Keywords.Add("DIamètre_double")
                .Keywords.Add("Montée")
                .Keywords.Add("MOntée_45")
                .Keywords.Add("Piquage")
                .Keywords.Add("Colonne")
                .Keywords.Default = DefDiType
                .AllowNone = True
            End With
            Dim AcBlkPromptTypeRes As PromptResult = AcEd.GetKeywords(AcBlkPromptType)
            Select Case AcBlkPromptTypeRes.Status
                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                    Dim sSel As String = AcBlkPromptTypeRes.StringResult
                    ' The mapping from keyword to block is not in keyword order. Example: Montée
                    ' inserts SSDI2 and Piquage inserts SSDI1. With Option Compare Text, these
                    ' comparisons ignore case.
                    If sSel = "Diamètre" Then
                        DefDiType = "Diamètre"
                        BlocName = "SSDI0"
                    ElseIf sSel = "Montée" Then
                        DefDiType = "Montée"
                        BlocName = "SSDI2"
                    ElseIf sSel = "Piquage" Then
                        DefDiType = "Piquage"
                        BlocName = "SSDI1"
                    ElseIf sSel = "Colonne" Then
                        DefDiType = "Colonne"
                        BlocName = "SSDI3"
                    ElseIf sSel = "DIamètre_double" Then
                        DefDiType = "DIamètre_double"
                        BlocName = "SSDI4"
                    ElseIf sSel = "MOntée_45" Then
                        DefDiType = "MOntée_45"
                        BlocName = "SSDI5"
                    End If
                    ' SetSSDI does its own prompting and registry handling. The DI value read
                    ' above is not passed to it.
                    Me.SetSSDI(BlocName)
                Case Else
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSDI Error" & vbNewLine & ex.Message, "SSDI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' The SSDI_n commands insert one fixed block without the keyword prompt. They do not change
    ''' DefDiType.
    ''' </summary>
    <CommandMethod("SSDI_0")>
    Public Sub SSDI_0()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI0")

    End Sub

    <CommandMethod("SSDI_1")>
    Public Sub SSDI_1()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI1")

    End Sub

    <CommandMethod("SSDI_2")>
    Public Sub SSDI_2()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI2")

    End Sub

    <CommandMethod("SSDI_3")>
    Public Sub SSDI_3()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI3")

    End Sub

    <CommandMethod("SSDI_4")>
    Public Sub SSDI_4()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI4")

    End Sub

    <CommandMethod("SSDI_5")>
    Public Sub SSDI_5()

        If Not (CsAcAppTools.AcLicence.IsValidLicence) Then Exit Sub
        Me.SetSSDI("SSDI5")

    End Sub

    ''' <summary>
    ''' Finds the block definition, prompts for a diameter, and inserts the block scaled by that
    ''' diameter. It reads and writes DIdiamètre itself, so every SSDI command shares one default
    ''' diameter.
    ''' </summary>
    Private Sub SetSSDI(ByVal BlocName As String)

        Dim AcDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim Ed As Editor = AcDoc.Editor
        ' 100 is used when the DIdiamètre key is absent.
        Dim DI As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DIdiamètre", 100, False)
        Dim SupportPath As String = CsFileFolder.GetRacineSupportFolderPath

        Try
            Dim bCanInsert As Boolean = False

            ' The current drawing's definition is tried first. Only when it is missing or erased
            ' is the block loaded by name from the support folder.
            Dim ObjId As ObjectId = CsBlocks.GetBlockId(BlocName)
            If ObjId.IsValid And (Not ObjId.IsErased) Then
                bCanInsert = True
            Else
                ObjId = CsBlocks.GetBlockFile(SupportPath, BlocName)
                If ObjId.IsValid And (Not ObjId.IsErased) Then
                    bCanInsert = True
                Else
                    ' When neither source yields a valid block, the problem is reported on the
                    ' command line and nothing is inserted.
                    Ed.WriteMessage(vbNewLine & "*Error* " & BlocName & " pas trouvé !.")
                End If
            End If

            If bCanInsert Then
                ' GetReal refuses zero and negative values, so the scale factor below is always
                ' positive. Cancelling leaves without inserting and without saving.
                Dim AcPropmtDiam As PromptDoubleResult = GetReal(vbNewLine & "Spécifiez un diamètre /", DI)
                If AcPropmtDiam.Status <> Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then Exit Sub

                ' The diameter is saved before insertion, so it stays the default even if the
                ' insertion itself is abandoned.
                CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, REG_SECTION_SSELEMENTS, "DIdiamètre", AcPropmtDiam.Value, False)

                ' The entered diameter is used directly as the insertion scale. Example: 150
                ' inserts the block at scale 150. EnabledPosZ comes from the separate SSINSERT
                ' section and defaults to False.
                Dim AcInsInfos As CsInsertOptions = New CsInsertOptions("", BlocName) With _
                                        {.LayerName = "", _
                                         .ScaleFactor = AcPropmtDiam.Value, _
                                         .Rotate = True, _
                                         .Mirror = False, _
                                         .Explode = False, _
                                         .EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSINSERT", "EnabledPositionZ", False)}

                Dim oBlkId As ObjectId = CsInsertDynBlock.InsertDynBlock(AcInsInfos)

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetSSDI Error" & vbNewLine & ex.Message, "SetSSDI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Wraps Editor.GetDouble with fixed rules and returns the raw result, so callers check Status
    ''' themselves. On an AutoCAD exception it shows a message and returns Nothing.
    ''' </summary>
    Public Function GetReal(ByVal Prompt As String, ByVal DefValue As Double) As PromptDoubleResult

        Dim AcCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcCurDoc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        Dim AcCurEd As Editor = AcCurDoc.Editor
        ' The transaction wraps only the prompt and changes nothing in the database. It is
        ' committed on success and aborted on error.
        Dim AcTrans As Transaction = AcCurDb.TransactionManager.StartTransaction
        Dim AcPromptDiam As PromptDoubleResult = Nothing
        Try
            ' Only positive numbers are accepted: zero, negatives, empty input and arbitrary text
            ' are refused. The DefValue passed in is shown as the default.
            Dim AcPromptDiamOpt As PromptDoubleOptions = New PromptDoubleOptions(vbNewLine & Prompt & " : ") With
                {.AllowArbitraryInput = False, _
                 .AllowNegative = False, _
                 .AllowNone = False, _
                 .AllowZero = False, _
                 .UseDefaultValue = True}
            AcPromptDiamOpt.DefaultValue = DefValue
            AcPromptDiam = AcCurEd.GetDouble(AcPromptDiamOpt)
            Select Case AcPromptDiam.Status
                Case Global.Autodesk.AutoCAD.EditorInput.PromptStatus.OK
                Case Else

            End Select

            AcTrans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetReal Error" & vbNewLine & ex.Message, "GetReal", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            AcTrans.Abort()
            Return Nothing
        Finally
            If (Not AcTrans Is Nothing) Then AcTrans.Dispose()
        End Try

        Return AcPromptDiam
    End Function

End Class
