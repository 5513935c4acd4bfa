' Implements interactive AutoCAD commands for joining PE pipe pieces at weld points, plus a
' two-point block move and a renumbering routine for SSDYNTUPE tube blocks. The weld commands all
' funnel into SetSoudureSym, which asks for a weld type through GetTypeSoudure when needed, picks
' two weld points through CsSoudure, and settles on a diameter and PE type. It then computes an
' offset with GetSoudure and moves, rotates, stretches or rebuilds the first block, optionally
' inserting a sleeve block through InsertUnion. Shared state lives on CsAppEuPe: DatasPrTpe must
' be loaded by SetDatasPrTpe before GetSoudure can use table values, DefTpeDiamètre remembers the
' last diameter typed, and ObjEuTpeInsert receives the last updated tube insert. Option Compare
' Text makes every string comparison here case-insensitive, so Klabel, PropertyName and keyword
' tests match "k1" as well as "K1".
Option Compare Text


Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application

''' <summary>
''' Groups the weld, rotate, move and renumber commands; the instance methods depend on
''' SetDatasPrTpe and SetSoudureSym, while the shared helpers can be called without an instance.
''' </summary>
Public Class CsEuTpeUtils


#Region "Commands SSOUDURE, SSOUDUREMIRR, SSOUDUREK, SSOUDUREMIRRK, SSOUDUREROT/SSMOVE"

    ''' <summary>
    ''' Weld in Piece mode, with the weld type left as None so SetSoudureSym asks for it; nothing
    ''' runs unless the licence check passes.
    ''' </summary>
    <CommandMethod("SSOUDURE")> Public Sub CmdSoudure()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            ' Math.Abs stores the magnitude of the current setting, so a saved value of -3 would
            ' be restored as 3.
            Dim DYNMODE_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNMODE")))
            Dim DYNPROMPT_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNPROMPT")))

            ' Dynamic input and dynamic prompts are forced on so the point picks show their
            ' tooltips; both settings are put back after the weld.
            AcApp.SetSystemVariable("DYNMODE", 1)
            AcApp.SetSystemVariable("DYNPROMPT", 1)

            ' Loads the shared data table first, because GetSoudure falls back to fixed 5, 3 and 4
            ' values whenever CsAppEuPe.DatasPrTpe is still Nothing.
            SetDatasPrTpe()

            ' Passing None makes SetSoudureSym prompt for the weld type; Piece means the first
            ' block is moved and rotated onto the second.
            SetSoudureSym(EuPeTypeSoudure.None, EuPeGenreSoudure.Piece)

            AcApp.SetSystemVariable("DYNMODE", DYNMODE_SaveStat)
            AcApp.SetSystemVariable("DYNPROMPT", DYNPROMPT_SaveStat)
        End If
    End Sub

    ''' <summary>
    ''' Same as SSOUDURE, but the weld type is fixed to Mirroir, so no weld-type prompt appears.
    ''' </summary>
    <CommandMethod("SSOUDUREMIRR")> Public Sub CmdSoudureMirr()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            Dim DYNMODE_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNMODE")))
            Dim DYNPROMPT_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNPROMPT")))

            AcApp.SetSystemVariable("DYNMODE", 1)
            AcApp.SetSystemVariable("DYNPROMPT", 1)

            SetDatasPrTpe()

            SetSoudureSym(EuPeTypeSoudure.Mirroir, EuPeGenreSoudure.Piece)

            AcApp.SetSystemVariable("DYNMODE", DYNMODE_SaveStat)
            AcApp.SetSystemVariable("DYNPROMPT", DYNPROMPT_SaveStat)
        End If
    End Sub

    ''' <summary>
    ''' Same as SSOUDURE, but in Coupe mode the first block's K parameter is stretched to reach the
    ''' weld instead of moving the block.
    ''' </summary>
    <CommandMethod("SSOUDUREK")> Public Sub CmdSoudurek()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            Dim DYNMODE_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNMODE")))
            Dim DYNPROMPT_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNPROMPT")))

            AcApp.SetSystemVariable("DYNMODE", 1)
            AcApp.SetSystemVariable("DYNPROMPT", 1)

            SetDatasPrTpe()

            SetSoudureSym(EuPeTypeSoudure.None, EuPeGenreSoudure.Coupe)

            AcApp.SetSystemVariable("DYNMODE", DYNMODE_SaveStat)
            AcApp.SetSystemVariable("DYNPROMPT", DYNPROMPT_SaveStat)
        End If
    End Sub

    ''' <summary>
    ''' Mirroir weld in Coupe mode: no type prompt, and the first block's K parameter is adjusted.
    ''' </summary>
    <CommandMethod("SSOUDUREMIRRK")> Public Sub CmdSoudureMirrk()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            Dim DYNMODE_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNMODE")))
            Dim DYNPROMPT_SaveStat As Integer = System.Math.Abs(CInt(AcApp.GetSystemVariable("DYNPROMPT")))

            AcApp.SetSystemVariable("DYNMODE", 1)
            AcApp.SetSystemVariable("DYNPROMPT", 1)

            SetDatasPrTpe()

            SetSoudureSym(EuPeTypeSoudure.Mirroir, EuPeGenreSoudure.Coupe)

            AcApp.SetSystemVariable("DYNMODE", DYNMODE_SaveStat)
            AcApp.SetSystemVariable("DYNPROMPT", DYNPROMPT_SaveStat)
        End If
    End Sub

    ''' <summary>
    ''' Picks one weld point on a highlighted block, then hands that block to an interactive
    ''' rotation about the picked point; a cancelled or failed pick changes nothing.
    ''' </summary>
    <CommandMethod("SSOUDUREROT")> Public Sub CmdSoudureRot()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            SetDatasPrTpe()

            Dim Pts As CsPts = Nothing

            Dim Acd As Document = AcApp.DocumentManager.MdiActiveDocument
            Dim AcEd As Editor = Acd.Editor

            Dim P_Soudure As Point3d
            Dim Prompt_PSoudure As String

            Prompt_PSoudure = "Spécifiez le point de soudure : "

            Dim Sum As New CsSoudure
            Sum.PromptPoint = Prompt_PSoudure
            Sum.BlockHighlight = True
            ' True matches the flag passed for the first point in SetSoudureSym, and
            ' BlockHighlight keeps the chosen block visible while rotating.
            Sum.GetPointSoudure(True)

            Select Case Sum.Result

                Case sdResult.Success
                    Pts = Sum.Pts
                    P_Soudure = Sum.sPoint

                    Dim M_Ref As BlockReference = Sum.Block

                    If Pts.AsInformations Then
                        Dim S_Diamètre As Double = Pts.Diamètre
                        Dim S_Angle As Double = Pts.Angle
                        Dim S_TypePe As EuPeTypePe = Pts.PtsTypePe
                    Else
                        Dim S_Angle As Double = Pts.Angle
                    End If

                    ' The weld point is the rotation base, so it stays fixed while the rest of the
                    ' block turns; the rotation starts from 0.0.
                    LorbeNia.CsAcCmd.AcRotate(M_Ref.ObjectId, P_Soudure, 0.0, "Spécifiez une Rotation ou <ESC> :", True, 0)

                Case sdResult.Canceled
                    Exit Select

                Case sdResult.sError
                    Exit Select

            End Select

            Sum = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Moves the block under the first picked weld point by the vector from that point to a second
    ''' picked weld point; only the first block is modified.
    ''' </summary>
    <CommandMethod("SSMOVE")> Public Sub CmdMove()
        If CsAppEuPe.AcLicence.IsValidLicence Then
            Dim Doc_Main As Database = HostApplicationServices.WorkingDatabase
            Dim Acd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor

            ' The transaction is opened before the picks so the first block can be opened for
            ' write and the move committed in one step.
            Dim Trans As Transaction = Doc_Main.TransactionManager.StartTransaction

            ' Both points start at the origin and keep that value when a pick is not valid; for
            ' example, a first point of (10,0,0) with an invalid second pick yields a displacement
            ' of (-10,0,0).
            Dim Pt_Start As New Point3d
            Dim Pt_End As New Point3d

            Dim Blk As BlockReference = Nothing

            Try
                Dim TransMat As Matrix3d
                Dim Pts = New CsPts
                Acd.WriteMessage(ControlChars.CrLf & "Point de soudure : " & ControlChars.CrLf)
                Pts.GetPtsPoint()
                Dim idPoint As ObjectId = Pts.BlockId
                If (idPoint.IsValid) Then
                    ' Opening ForWrite here is what allows TransformBy later in the same
                    ' transaction.
                    Blk = Trans.GetObject(Pts.BlockId, OpenMode.ForWrite, False)
                    CsGetEntity.Highlight(Pts.BlockId, True)
                    ' A position is read only when the pick reports AsPts; otherwise Pt_Start
                    ' stays at the origin.
                    If Pts.AsPts Then
                        Pt_Start = Pts.PtsUcsPosition
                        Acd.WriteMessage(Pt_Start.ToString())
                    End If
                End If
                Pts = Nothing

                ' The second pick supplies only a target point; its block is neither opened nor
                ' highlighted.
                Dim Pts2 = New CsPts
                Acd.WriteMessage(ControlChars.CrLf & "Point de soudure : " & ControlChars.CrLf)
                Pts2.GetPtsPoint()
                idPoint = Pts2.BlockId
                If (idPoint.IsValid) Then
                    If Pts2.AsPts Then
                        Pt_End = Pts2.PtsUcsPosition
                        Acd.WriteMessage(Pt_End.ToString())
                    End If
                End If
                Pts2 = Nothing

                ' A pure translation, so the block keeps its rotation and scale.
                TransMat = Matrix3d.Displacement(Pt_Start.GetVectorTo(Pt_End))
                If Not Blk Is Nothing Then
                    Blk.TransformBy(TransMat)
                End If

                Trans.Commit()

            Catch ex As Exception
                MessageBox.Show("SSMOVE Error" & ControlChars.CrLf & ex.Message, "SSMOVE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Aborting discards the move when any step throws.
                Trans.Abort()
            Finally
                If Not Trans Is Nothing Then
                    Trans.Dispose()
                End If
                ' Runs on every path, so the highlight set after the first pick is always cleared
                ' when a block was opened.
                If Not Blk Is Nothing Then
                    CsGetEntity.Highlight(Blk.ObjectId, False)
                End If
            End Try

        End If
    End Sub

#End Region

#Region "SetSoudureSym"

    ''' <summary>
    ''' Runs the whole weld as a staged pipeline inside one transaction, where CS_Stop set by any
    ''' cancel or error skips every later stage. The stages are: resolve the weld type, pick both
    ''' points, read tube inserts, reconcile PE types, settle the diameter and type, compute the
    ''' offset, reposition the first block according to GenreSoudure, handle sleeves, and update
    ''' tube info.
    ''' </summary>
    Public Sub SetSoudureSym(ByVal TypeSoudure As EuPeTypeSoudure, ByVal GenreSoudure As EuPeGenreSoudure)
        Dim Doc_Main As Database = HostApplicationServices.WorkingDatabase
        Dim Acd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor

        Dim Sdr_1 As CsSoudure = Nothing
        Dim Sdr_2 As CsSoudure = Nothing

        Dim Pts_1 As CsPts = Nothing
        Dim Pts_2 As CsPts = Nothing

        Dim SDiametre, S1Diametre, S2Diametre As Double
        SDiametre = 0.0
        S1Diametre = 0.0
        S2Diametre = 0.0

        Dim S1_Angle, S2_Angle As Double
        S1_Angle = 0.0
        S2_Angle = 0.0

        Dim SDepassement As Double

        Dim CS_TypePe, DS_TypePe, FS_TypePe As EuPeTypePe
        CS_TypePe = EuPeTypePe.None
        DS_TypePe = EuPeTypePe.None
        FS_TypePe = EuPeTypePe.None

        Dim ST_Blk, DS_Blk As BlockReference
        ST_Blk = Nothing
        DS_Blk = Nothing

        Dim ST_TpeIns As CsEuTpeInsert = Nothing
        Dim DS_TpeIns As CsEuTpeInsert = Nothing

        Dim CS_Stop As Boolean = False

        Dim Sr_Pt, Ds_Pt As Point3d

        ' The drawing scale is read once and scales the default offset of 5 used when no table
        ' value applies.
        Dim TpePeScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        ' The same transaction wraps every stage; Commit is reached even when CS_Stop was set, so
        ' only an exception discards the work.
        Dim Trans As Transaction = Doc_Main.TransactionManager.StartTransaction


        Try

            ' Only a None type triggers the keyword prompt; a Mirroir type passed in by the caller
            ' is kept, and cancelling the prompt stops the weld.
            If TypeSoudure = EuPeTypeSoudure.None Then
                TypeSoudure = GetTypeSoudure("1 et 2")
                If TypeSoudure = EuPeTypeSoudure.Canceled Then CS_Stop = True
            End If

            ' 1 : Soudure premier Tube PE
            If Not CS_Stop Then

                ' The first pick is highlighted so the user can see which piece will be moved; the
                ' highlight is cleared after the transaction closes.
                Sdr_1 = New CsSoudure(GenreSoudure, True)
                With Sdr_1
                    .PromptPoint = "Spécifiez le Premier point de soudure : "
                    .BlockHighlight = True
                    .GetPointSoudure(True)

                    Select Case .Result

                        Case sdResult.Success
                            Pts_1 = .Pts
                            Sr_Pt = .sPoint
                            ST_Blk = .Block

                            ' AsInformations decides whether diameter and PE type are known for
                            ' this point; the angle is read in both cases because placement always
                            ' needs it.
                            If Pts_1.AsInformations Then
                                S1Diametre = Pts_1.Diamètre
                                S1_Angle = Pts_1.Angle
                                CS_TypePe = Pts_1.PtsTypePe
                            Else
                                S1_Angle = Pts_1.Angle
                            End If

                        Case sdResult.Canceled
                            CS_Stop = True

                        Case sdResult.sError
                            CS_Stop = True

                    End Select

                End With
            End If

            ' 2 : Soudure second Tube PE - Pas de Dynamic Parameters
            If Not CS_Stop Then

                ' The second piece is the fixed reference, so it is not highlighted and is picked
                ' with the False flag.
                Sdr_2 = New CsSoudure(GenreSoudure, False)
                With Sdr_2
                    Acd.WriteMessage(ControlChars.CrLf)
                    .PromptPoint = "Spécifiez le Second point de soudure : "

                    .BlockHighlight = False
                    .GetPointSoudure(False)

                    Select Case .Result

                        Case sdResult.Success
                            Pts_2 = .Pts
                            Ds_Pt = .sPoint
                            DS_Blk = .Block

                            If Pts_2.AsInformations Then
                                S2Diametre = Pts_2.Diamètre
                                S2_Angle = Pts_2.Angle
                                DS_TypePe = Pts_2.PtsTypePe
                            Else
                                S2_Angle = Pts_2.Angle
                            End If

                        Case sdResult.Canceled
                            CS_Stop = True

                        Case sdResult.sError
                            CS_Stop = True

                    End Select

                End With
            End If

            ' When the first pick lies on a tube block, the caller's Piece or Coupe choice is
            ' overridden with TubePe, and the PE type comes from the tube's own data instead of
            ' the point.
            If Not CS_Stop Then
                If Sdr_1.IsEuTpe Then
                    GenreSoudure = EuPeGenreSoudure.TubePe
                    ST_TpeIns = New CsEuTpeInsert(ST_Blk.ObjectId, CsAppEuPe.CurPrfType)
                    CS_TypePe = ST_TpeIns.TypePe

                    ' The weld type is recorded on whichever tube end was picked; a label other
                    ' than K1 or K2 records nothing.
                    If Pts_1.Klabel = "K1" Then
                        ST_TpeIns.TypeSoudure1 = TypeSoudure
                    ElseIf Pts_1.Klabel = "K2" Then
                        ST_TpeIns.TypeSoudure2 = TypeSoudure
                    End If
                End If

                ' The second tube's type and end weld are recorded the same way, but GenreSoudure
                ' is not changed for it.
                If Sdr_2.IsEuTpe Then
                    DS_TpeIns = New CsEuTpeInsert(DS_Blk.ObjectId, CsAppEuPe.CurPrfType)
                    DS_TypePe = DS_TpeIns.TypePe

                    If Pts_2.Klabel = "K1" Then
                        DS_TpeIns.TypeSoudure1 = TypeSoudure
                    ElseIf Pts_2.Klabel = "K2" Then
                        DS_TpeIns.TypeSoudure2 = TypeSoudure
                    End If
                End If
            End If

            If Not CS_Stop Then
                ' A PE type mismatch matters only for a mirror weld; if the user answers Yes, the
                ' weld becomes a sleeve (Manchon), and No keeps Mirroir.
                If Not CS_TypePe.Equals(DS_TypePe) Then
                    If TypeSoudure = EuPeTypeSoudure.Mirroir Then
                        If SetErrorTypeSoudure(CS_TypePe, DS_TypePe) Then
                            TypeSoudure = EuPeTypeSoudure.Manchon
                        End If
                    End If
                End If

                ' Diameter and type come from the point data, with the second point winning when
                ' both have data; when neither has data, the type is None and the user is asked
                ' for a diameter.
                If Pts_1.AsInformations And Pts_2.AsInformations Then
                    SDiametre = S2Diametre
                    FS_TypePe = DS_TypePe
                End If

                If Pts_1.AsInformations And Not Pts_2.AsInformations Then
                    SDiametre = S1Diametre
                    FS_TypePe = CS_TypePe
                End If

                If Not Pts_1.AsInformations And Pts_2.AsInformations Then
                    SDiametre = S2Diametre
                    FS_TypePe = DS_TypePe
                End If

                If Not Pts_1.AsInformations And Not Pts_2.AsInformations Then

                    FS_TypePe = EuPeTypePe.None

                    ' Only a positive, non-zero value is accepted, and the last diameter is the
                    ' default; an OK answer becomes the new default, Cancel stops, and Error
                    ' leaves the diameter at 0.
                    Dim DBLPrmptOpts As New PromptDoubleOptions(ControlChars.CrLf & "Spécifiez un diamètre /")
                    DBLPrmptOpts.AllowArbitraryInput = False
                    DBLPrmptOpts.AllowNegative = False
                    DBLPrmptOpts.AllowNone = False
                    DBLPrmptOpts.AllowZero = False
                    DBLPrmptOpts.UseDefaultValue = True
                    DBLPrmptOpts.DefaultValue = CsAppEuPe.DefTpeDiamètre
                    Dim DBLPrmptRes As PromptDoubleResult = Acd.GetDouble(DBLPrmptOpts)

                    Select Case DBLPrmptRes.Status
                        Case PromptStatus.Cancel
                            CS_Stop = True
                        Case PromptStatus.Error
                        Case PromptStatus.OK
                            SDiametre = DBLPrmptRes.Value
                            CsAppEuPe.DefTpeDiamètre = SDiametre
                        Case Else
                    End Select
                End If
            End If

            If Not CS_Stop Then
                ' Picking the same block reference for both points is rejected, because a block
                ' cannot be welded to itself.
                If ST_Blk.Equals(DS_Blk) Then
                    MessageBox.Show("SSOUDURE Error" & ControlChars.CrLf & ControlChars.CrLf & "Objets identiques !.", "SSOUDURE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CS_Stop = True
                End If
            End If

            If Not CS_Stop Then
                If Sr_Pt.Equals(Ds_Pt) Then

                End If
            End If

            If Not CS_Stop Then
                ' Second chance when the diameter is still 0, for example when point data exists
                ' but holds 0: a positive second diameter is preferred, so S1 = 110 and S2 = 0
                ' gives 110, and only two zeros lead to the prompt.
                If SDiametre = 0.0 Then
                    If S1Diametre > 0.0 And S2Diametre > 0.0 Then
                        SDiametre = S2Diametre
                    End If
                    If S1Diametre = 0.0 And S2Diametre > 0.0 Then
                        SDiametre = S2Diametre
                    End If
                    If S1Diametre > 0.0 And S2Diametre = 0.0 Then
                        SDiametre = S1Diametre
                    End If

                    If S1Diametre = 0.0 And S2Diametre = 0.0 Then
                        Dim DBLPrmptOpts As New PromptDoubleOptions(ControlChars.CrLf & "Spécifiez un diamètre /")
                        DBLPrmptOpts.AllowArbitraryInput = False
                        DBLPrmptOpts.AllowNegative = False
                        DBLPrmptOpts.AllowNone = False
                        DBLPrmptOpts.AllowZero = False
                        DBLPrmptOpts.UseDefaultValue = True
                        DBLPrmptOpts.DefaultValue = CsAppEuPe.DefTpeDiamètre
                        Dim DBLPrmptRes As PromptDoubleResult = Acd.GetDouble(DBLPrmptOpts)

                        Select Case DBLPrmptRes.Status
                            Case PromptStatus.Cancel
                                CS_Stop = True
                            Case PromptStatus.Error
                            Case PromptStatus.OK
                                SDiametre = DBLPrmptRes.Value
                                CsAppEuPe.DefTpeDiamètre = SDiametre
                            Case Else
                        End Select
                    End If
                End If
            End If

            If Not CS_Stop Then
                ' Same preference as for the diameter: the second PE type wins when both are
                ' known, otherwise the known one is used, and None stays None.
                If FS_TypePe = EuPeTypePe.None Then
                    If CS_TypePe <> EuPeTypePe.None And DS_TypePe <> EuPeTypePe.None Then
                        FS_TypePe = DS_TypePe
                    End If
                    If CS_TypePe <> EuPeTypePe.None And DS_TypePe = EuPeTypePe.None Then
                        FS_TypePe = CS_TypePe
                    End If
                    If CS_TypePe = EuPeTypePe.None And DS_TypePe <> EuPeTypePe.None Then
                        FS_TypePe = DS_TypePe
                    End If
                End If
            End If


            If Not CS_Stop Then
                ' Offset between the two weld points. It defaults to 5 times the scale (10 at
                ' scale 2), and that default stays for any PE type other than those handled below.
                SDepassement = 5.0 * TpePeScaleFactor
                Select Case FS_TypePe

                    ' With an unknown PE type the offsets are unscaled constants: 0 with no weld,
                    ' 5 for a mirror weld, and -3 for a sleeve or union, which pulls the point the
                    ' other way.
                    Case EuPeTypePe.None
                        Select Case TypeSoudure
                            Case EuPeTypeSoudure.None, EuPeTypeSoudure.Canceled
                                SDepassement = 0.0
                            Case EuPeTypeSoudure.Mirroir
                                SDepassement = 5.0
                            Case EuPeTypeSoudure.Manchon, EuPeTypeSoudure.Union
                                SDepassement = 3.0 * -1.0
                        End Select

                    Case EuPeTypePe.Pe, EuPeTypePe.PeSilent

                        If SDiametre = 0.0 Then
                            Select Case TypeSoudure
                                Case EuPeTypeSoudure.None, EuPeTypeSoudure.Canceled
                                    SDepassement = 0.0
                                Case EuPeTypeSoudure.Mirroir
                                    SDepassement = 5.0
                                Case EuPeTypeSoudure.Manchon, EuPeTypeSoudure.Union
                                    SDepassement = 3.0 * -1.0
                            End Select
                        Else
                            ' With a known diameter, the value comes from GetSoudure, already
                            ' scaled and negative for Manchon and Union when the data table is
                            ' loaded.
                            SDepassement = GetSoudure(SDiametre, FS_TypePe, TypeSoudure)
                        End If

                End Select

                If Not CS_Stop Then
                    ' When only the first point has Pts data, the second angle is derived as the
                    ' first block's rotation in degrees minus 180 so the ends face each other; for
                    ' example, a rotation of 90 degrees gives -90. That value is written back to
                    ' Pts_2 because the placement below reads Pts_2.Angle.
                    If Pts_1.AsPts And Not Pts_2.AsPts Then
                        S2_Angle = MelviBex.CsAcFunctions.RadToDeg(ST_Blk.Rotation) - 180.0
                        Pts_2.Angle = S2_Angle
                    End If
                    If Not Pts_1.AsPts And Pts_2.AsPts Then
                        S1_Angle = MelviBex.CsAcFunctions.RadToDeg(DS_Blk.Rotation) - 180.0
                    End If
                End If

                ' New weld position: the second weld point offset by SDepassement at angle
                ' Pts_2.Angle + 180 degrees, so with an angle of 0 and an offset of 5 the
                ' direction passed is 180 degrees.
                Dim PtNewSoudure As Point3d = CsGeometrie.PolarPoint(Ds_Pt, SDepassement, MelviBex.CsAcFunctions.DegToRad(Pts_2.Angle + 180.0))

                Select Case GenreSoudure

                    Case EuPeGenreSoudure.Piece
                        ' Piece mode translates the first block so that its picked weld point
                        ' lands on the new weld position.
                        Dim TransMat As Matrix3d = Matrix3d.Displacement(Sr_Pt.GetVectorTo(PtNewSoudure))
                        ST_Blk.TransformBy(TransMat)

                        If Pts_1.AsPts Then
                            ' Turns the moved block about the new weld point by GetAngleAdjust(S2
                            ' - S1 + 180) degrees, which aligns the two ends head to head; for
                            ' example, S1 = 30 and S2 = 90 feed 240.
                            TransMat = Matrix3d.Rotation(MelviBex.CsAcFunctions.DegToRad(CsGeometrie.GetAngleAdjust(S2_Angle - S1_Angle + 180.0)), Vector3d.ZAxis, PtNewSoudure)
                            ST_Blk.TransformBy(TransMat)
                        Else
                            ' Without Pts data on the first piece there is no angle to align, so
                            ' the user rotates it interactively about Sr_Pt.
                            LorbeNia.CsAcCmd.AcRotate(ST_Blk.ObjectId, Sr_Pt, 0.0, "Spécifiez une Rotation ou <ESC> :", True, 0)
                        End If

                    ' Coupe mode leaves the block in place and sets its K parameter to the
                    ' distance from the K origin to the new weld point; with a Kvalue of 200, a
                    ' distance of 150 sets K to 150, while a distance of 250 shows the error and
                    ' leaves K unchanged.
                    Case EuPeGenreSoudure.Coupe

                        If Pts_1.AsInformations Then
                            Dim Ecart As Double = Sr_Pt.DistanceTo(PtNewSoudure)
                            Dim Decalage As Double = Pts_1.KOrigin.DistanceTo(PtNewSoudure)

                            If Decalage > Pts_1.Kvalue Then
                                MessageBox.Show("SSOUDURE Error" & ControlChars.CrLf & ControlChars.CrLf & "Soudure Impossible, Valeur K trop petite !.", "SSOUDURE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                Dim ColProperties As DynamicBlockReferencePropertyCollection = ST_Blk.DynamicBlockReferencePropertyCollection
                                Dim [Property] As DynamicBlockReferenceProperty

                                ' Only the first dynamic property whose name matches the picked K
                                ' label (case-insensitively) is set.
                                For Each [Property] In ColProperties
                                    If [Property].PropertyName = Pts_1.Klabel Then
                                        [Property].Value = Decalage
                                        Exit For
                                    End If
                                Next
                            End If
                        End If

                    ' TubePe mode rebuilds the tube between its kept end and the new weld point:
                    ' the insertion point moves to the start end, the rotation points toward the
                    ' far end, and L1 becomes their distance.
                    Case EuPeGenreSoudure.TubePe
                        Dim NewInsPt As Point3d
                        Dim NewDistance As Double

                        If Pts_1.AsInformations Then
                            Dim ColProperties As DynamicBlockReferencePropertyCollection = ST_Blk.DynamicBlockReferencePropertyCollection
                            Dim Pt_Position As Point3d = ST_Blk.Position
                            Dim [Property] As DynamicBlockReferenceProperty
                            Dim L1_Value As Double
                            For Each [Property] In ColProperties
                                If [Property].PropertyName = "L1" Then
                                    L1_Value = CDbl([Property].Value)
                                End If
                            Next

                            Dim Pt_1 As Point3d
                            Dim Pt_2 As Point3d

                            Pt_1 = ST_TpeIns.PtSoudure1
                            Pt_2 = ST_TpeIns.PtSoudure2

                            Dim Pt_n As Point3d = PtNewSoudure
                            ' A negative X scale means a mirrored tube. X is made positive and the
                            ' end opposite the picked label becomes the insertion point (K1 picked
                            ' keeps PtSoudure2), and the tube then points toward the new weld
                            ' point.
                            If ST_Blk.ScaleFactors.X < 0 Then
                                ' On remet ScaleFactors.X = 1.0
                                ST_Blk.ScaleFactors = New Scale3d(Math.Abs(ST_Blk.ScaleFactors.X), ST_Blk.ScaleFactors.Y, ST_Blk.ScaleFactors.Z)
                                If Pts_1.Klabel = "K1" Then
                                    NewInsPt = ST_TpeIns.PtSoudure2
                                ElseIf Pts_1.Klabel = "K2" Then
                                    NewInsPt = ST_TpeIns.PtSoudure1
                                End If
                                NewDistance = NewInsPt.DistanceTo(Pt_n)
                                ST_Blk.Position = NewInsPt
                                ST_Blk.Rotation = CsGeometrie.GetAngle(NewInsPt, Pt_n, Nothing)
                            Else
                                ' ScaleFactors.X = 1.0
                                If Pts_1.Klabel = "K1" Then
                                    ' K1 picked on an unmirrored tube: the tube now starts at the
                                    ' new point and runs to the kept PtSoudure2; for example, a
                                    ' new point of (0,0) and a PtSoudure2 of (1000,0) give an L1
                                    ' of 1000.
                                    NewInsPt = Pt_n
                                    NewDistance = NewInsPt.DistanceTo(ST_TpeIns.PtSoudure2)
                                    ST_Blk.Position = NewInsPt
                                    ST_Blk.Rotation = CsGeometrie.GetAngle(NewInsPt, ST_TpeIns.PtSoudure2, Nothing)
                                ElseIf Pts_1.Klabel = "K2" Then
                                    ' K2 picked: the tube keeps PtSoudure1 as its start and
                                    ' stretches to the new point.
                                    NewInsPt = ST_TpeIns.PtSoudure1
                                    NewDistance = NewInsPt.DistanceTo(Pt_n)
                                    ST_Blk.Position = NewInsPt
                                    ST_Blk.Rotation = CsGeometrie.GetAngle(NewInsPt, Pt_n, Nothing)
                                End If
                            End If

                            ' Every property named L1 receives the new length, which keeps the
                            ' dynamic block consistent with the moved insertion point.
                            For Each [Property] In ColProperties
                                If [Property].PropertyName = "L1" Then
                                    [Property].Value = NewDistance
                                End If
                            Next

                        End If
                End Select

                Select Case TypeSoudure
                    Case EuPeTypeSoudure.Mirroir, EuPeTypeSoudure.Manchon
                        ' Sleeve position: half the offset measured back from the second weld
                        ' point along Pts_2.Angle; for example, an offset of -3 gives a distance
                        ' of 1.5.
                        Dim Pt_Union As Point3d = CsGeometrie.PolarPoint(Ds_Pt, SDepassement / 2 * -1, MelviBex.CsAcFunctions.DegToRad(Pts_2.Angle))

                        ' An unknown PE type defaults to Pe so a sleeve block can still be looked
                        ' up.
                        If FS_TypePe = EuPeTypePe.None Then FS_TypePe = EuPeTypePe.Pe

                        ' Tube welds get no separate sleeve block; InsertUnion itself creates a
                        ' block only for Manchon, so a Mirroir weld inserts nothing.
                        If Not GenreSoudure = EuPeGenreSoudure.TubePe Then
                            ' Insertion d'une Pièce Soudure
                            InsertUnion(FS_TypePe, TypeSoudure, SDiametre, Pt_Union, ST_Blk, Pts_2)
                        End If

                        ' Tube ends involved in a mirror or sleeve weld are both recorded as
                        ' Manchon, overriding the type stored earlier.
                        If Not ST_TpeIns Is Nothing Then
                            If Pts_1.Klabel = "K1" Then
                                ST_TpeIns.TypeSoudure1 = EuPeTypeSoudure.Manchon
                            ElseIf Pts_1.Klabel = "K2" Then
                                ST_TpeIns.TypeSoudure2 = EuPeTypeSoudure.Manchon
                            End If
                        End If

                        If Not DS_TpeIns Is Nothing Then
                            If Pts_2.Klabel = "K1" Then
                                DS_TpeIns.TypeSoudure1 = EuPeTypeSoudure.Manchon
                            ElseIf Pts_2.Klabel = "K2" Then
                                DS_TpeIns.TypeSoudure2 = EuPeTypeSoudure.Manchon
                            End If
                        End If

                    Case Else
                        Select Case GenreSoudure
                            ' For other weld types in Coupe mode, a sleeve block linked to the
                            ' first point is erased, but only if its id is valid, not erased, and
                            ' refers to a BlockReference.
                            Case EuPeGenreSoudure.Coupe
                                If Pts_1.AsInformations Then
                                    If Pts_1.AsUnion Then
                                        If Pts_1.UnionId.IsValid And Not Pts_1.UnionId.IsErased Then
                                            Dim Ent As Entity = Trans.GetObject(Pts_1.UnionId, OpenMode.ForWrite, True)
                                            If TypeOf Ent Is BlockReference Then
                                                Ent.Erase()
                                            End If
                                        End If
                                    End If
                                End If
                        End Select
                End Select

            End If

            ' Cleared first so a stopped weld leaves no stale insert; when both tubes exist, the
            ' second one assigned is the one kept.
            CsAppEuPe.ObjEuTpeInsert = Nothing

            If Not CS_Stop Then
                If Not ST_TpeIns Is Nothing Then
                    ST_TpeIns.UpdateTpeInfos()
                    CsAppEuPe.ObjEuTpeInsert = ST_TpeIns
                End If

                If Not DS_TpeIns Is Nothing Then
                    DS_TpeIns.UpdateTpeInfos()
                    CsAppEuPe.ObjEuTpeInsert = DS_TpeIns
                End If
            End If

            ' Commits every stage at once; InsertUnion's inner transaction becomes permanent only
            ' here.
            Trans.Commit()

        Catch ex As Exception
            ' On exception the transaction is disposed without Commit, which rolls back every
            ' change made so far.
            MessageBox.Show("SSOUDURE Error" & ControlChars.CrLf & ex.Message, "SSOUDURE", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try

        ' Highlights are cleared after the transaction closes, whether the weld succeeded, stopped
        ' or threw.
        If Not ST_Blk Is Nothing Then
            CsGetEntity.Highlight(ST_Blk.ObjectId, False)
        End If
        If Not DS_Blk Is Nothing Then
            CsGetEntity.Highlight(DS_Blk.ObjectId, False)
        End If

    End Sub

#End Region

#Region "SetErrorTypeSoudure"

    ''' <summary>
    ''' Asks whether to switch a mirror weld between mismatched PE types to an electric sleeve and
    ''' returns True only on Yes. The caller passes only differing types, and every differing pair
    ''' has a message.
    ''' </summary>
    Private Function SetErrorTypeSoudure(ByVal S1_TypePe As EuPeTypePe, ByVal S2_TypePe As EuPeTypePe) As Boolean
        Dim SText As String = String.Empty

        Select Case S1_TypePe
            Case EuPeTypePe.Pe
                Select Case S2_TypePe
                    Case EuPeTypePe.None
                        SText = "Vous voulez souder une Pièce PE sur un élément Inconnu !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                    Case EuPeTypePe.Pe
                    Case EuPeTypePe.PeSilent
                        SText = "Vous voulez souder une Pièce PE sur une Pièce PE SILENT !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                End Select
            Case EuPeTypePe.PeSilent
                Select Case S2_TypePe
                    Case EuPeTypePe.None
                        SText = "Vous voulez souder une Pièce PE SILENT sur un élément Inconnu !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                    Case EuPeTypePe.Pe
                        SText = "Vous voulez souder une Pièce PE SILENT sur une Pièce PE !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                    Case EuPeTypePe.PeSilent
                End Select
            Case EuPeTypePe.None
                Select Case S2_TypePe
                    Case EuPeTypePe.None
                        SText = "Vous voulez souder un élément Inconnu sur un élément Inconnu !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                    Case EuPeTypePe.Pe
                        SText = "Vous voulez souder un élément Inconnu sur une Pièce PE !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                    Case EuPeTypePe.PeSilent
                        SText = "Vous voulez souder un élément Inconnu sur une Pièce PE SILENT !." & ControlChars.CrLf & "Voulez-vous un Manchon électrique ?."
                End Select
        End Select

        ' Any answer other than Yes leaves the function at its default False, so the mirror weld
        ' is kept.
        If MessageBox.Show(SText, "Matériel incompatible", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            SetErrorTypeSoudure = True
        End If

    End Function

#End Region

#Region "SortNoTroncon"

    ''' <summary>
    ''' Renumbers SSDYNTUPE tube blocks, either the selected ones or all of them, that already carry
    ''' a section number above 0. They are sorted by the chosen key and numbered consecutively from
    ''' StartNoTroncon; for example, a start of 10 with three tubes gives 10, 11 and 12.
    ''' </summary>
    Public Shared Sub SortNoTroncon(ByVal StartNoTroncon As Integer, ByVal Selection As Boolean, ByVal SortBy As EuTpeSort)
        Dim ArrayListTpeInfos As New ArrayList
        Dim Idc As ObjectIdCollection

        If Selection Then
            Idc = CsBlocks.ListBlocksSelected("SSDYNTUPE", True)
        Else
            Idc = CsBlocks.ListBlocks("SSDYNTUPE", True)
        End If

        Dim ObjEuTpeInsert As New CsEuTpeInsert(CsAppEuPe.CurPrfType)
        Dim Item As TpeInfosItem
        Dim ObjId As ObjectId


        Try

            If Idc.Count > 0 Then
                For Each ObjId In Idc
                    ' Erased or effectively erased blocks are skipped so they do not take a
                    ' number.
                    If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then

                        Item = CsEuTpeXrecord.GetXrdTpeInfos(ObjId)
                        ' Tubes with section number 0 are left out and keep 0.
                        If Item.NoTroncon > 0 Then
                            ArrayListTpeInfos.Add(Item)
                        End If

                    End If
                Next

                ' A SortBy value without a case leaves the items in collection order.
                Select Case SortBy
                    Case EuTpeSort.NoTroncon
                        Dim Sorting As New EuNoTronconSort(False)
                        ArrayListTpeInfos.Sort(Sorting)
                    Case EuTpeSort.Diamètre
                        Dim Sorting As New EuDiamètreSort(True)
                        ArrayListTpeInfos.Sort(Sorting)
                    Case EuTpeSort.Handle
                        Dim Sorting As New EuHandleSort(False)
                        ArrayListTpeInfos.Sort(Sorting)
                End Select

                If ArrayListTpeInfos.Count > 0 Then
                    Dim iCpt As Integer = StartNoTroncon
                    Dim ObjId1 As ObjectId
                    For Each Item In ArrayListTpeInfos
                        ' Each item is resolved again from its stored handle; the counter advances
                        ' only for resolved blocks, so the numbers have no gaps.
                        ObjId1 = CsObjectId.HandleToObjectId(Item.HandleTpe)
                        If ObjId1.IsValid And Not ObjId1.IsErased Then
                            Dim TpeInsert = New CsEuTpeInsert(ObjId1, CsAppEuPe.CurPrfType)
                            TpeInsert.NoTroncon = iCpt
                            TpeInsert.UpdateTpeInfos()

                            iCpt += 1
                        End If
                    Next
                End If
            End If


        Catch
        End Try
    End Sub

#End Region

#Region "GetSoudure, GetTypeSoudure, InsertUnion, SetDatasPrTpe"

    ''' <summary>
    ''' Returns the weld offset in drawing units as a base value times the scale factor. Without the
    ''' data table the values are 0, 5, 3 and 4 for None, Mirroir, Manchon and Union, so Manchon at
    ''' scale 2 gives 6.
    ''' </summary>
    Public Shared Function GetSoudure(ByVal Diamètre As Double, ByVal TypePe As EuPeTypePe, ByVal TypeSoudure As EuPeTypeSoudure) As Double

        Dim Valeur As Double

        Dim Echelle As Double = LorbeNia.CsAcFunctions.GetScaleFactor

        Try

            If CsAppEuPe.DatasPrTpe Is Nothing Then
                Select Case TypeSoudure
                    Case EuPeTypeSoudure.None
                        Valeur = 0.0
                    Case EuPeTypeSoudure.Mirroir
                        Valeur = 5.0
                    Case EuPeTypeSoudure.Manchon
                        Valeur = 3.0
                    Case EuPeTypeSoudure.Union
                        Valeur = 4.0
                End Select

            Else
                ' With the table loaded, the lookup is chosen by PE type, and Manchon and Union
                ' are negated so the weld point moves the other way. A None PE type leaves the
                ' value at 0.
                Select Case TypePe

                    Case EuPeTypePe.Pe
                        Select Case TypeSoudure
                            Case EuPeTypeSoudure.None
                                Valeur = 0.0
                            Case EuPeTypeSoudure.Mirroir
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSoudure(Diamètre, TypeSoudure, 5.0)
                            Case EuPeTypeSoudure.Manchon
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSoudure(Diamètre, TypeSoudure, 3.0) * -1.0
                            Case EuPeTypeSoudure.Union
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSoudure(Diamètre, TypeSoudure, 4.0) * -1.0
                        End Select
                    Case EuPeTypePe.PeSilent
                        Select Case TypeSoudure
                            Case EuPeTypeSoudure.None
                                Valeur = 0.0
                            Case EuPeTypeSoudure.Mirroir
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSilentSoudure(Diamètre, TypeSoudure, 5.0)
                            Case EuPeTypeSoudure.Manchon
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSilentSoudure(Diamètre, TypeSoudure, 3.0) * -1.0
                            Case EuPeTypeSoudure.Union
                                Valeur = CsAppEuPe.DatasPrTpe.GetTpeSilentSoudure(Diamètre, TypeSoudure, 4.0) * -1.0
                        End Select
                End Select
            End If

        Catch ex As Exception
            ' Any lookup failure returns 0 without applying the scale.
            Return 0.0
        End Try

        Return Valeur * Echelle
    End Function

    ''' <summary>
    ''' Prompts for the weld type by keyword. Enter gives the default Mirroir, and Cancel returns
    ''' Canceled so the caller can stop. The Defaut keyword and an Error status have no mapping, so
    ''' both return the initial Mirroir.
    ''' </summary>
    Public Shared Function GetTypeSoudure(ByVal NoSoudure As String) As EuPeTypeSoudure

        Dim Doc_Main As Database = HostApplicationServices.WorkingDatabase
        Dim Acd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Doc_Main.TransactionManager.StartTransaction
        Dim TypeSoudure As EuPeTypeSoudure = EuPeTypeSoudure.Mirroir

        Try

            Dim KeyWordOpts As PromptKeywordOptions
            KeyWordOpts = New PromptKeywordOptions(ControlChars.CrLf & "Type de Soudure > " & NoSoudure & " : ")
            With KeyWordOpts
                .Keywords.Add("Aucun")
                .Keywords.Add("Mirroir")
                .Keywords.Add("manChon")
                .Keywords.Add("Union")
                .Keywords.Add("Defaut")
                .Keywords.Default = "Mirroir"
                .AllowNone = True
            End With

            Dim KeyWordRes As PromptResult = Acd.GetKeywords(KeyWordOpts)

            Select Case KeyWordRes.Status
                Case PromptStatus.Cancel
                    TypeSoudure = EuPeTypeSoudure.Canceled
                Case PromptStatus.Error
                Case PromptStatus.OK
                    ' Option Compare Text lets these string cases match the keyword result
                    ' regardless of letter case.
                    Select Case KeyWordRes.StringResult
                        Case "Aucun"
                            TypeSoudure = EuPeTypeSoudure.None
                        Case "Mirroir"
                            TypeSoudure = EuPeTypeSoudure.Mirroir
                        Case "manChon"
                            TypeSoudure = EuPeTypeSoudure.Manchon
                        Case "Union"
                            TypeSoudure = EuPeTypeSoudure.Union
                    End Select
                Case Else
            End Select

            Trans.Commit()

        Catch ex As Exception
            MessageBox.Show("GetTypeSoudure Error" & ControlChars.CrLf & ex.Message, "GetTypeSoudure", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Trans.Abort()
        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try

        Return TypeSoudure
    End Function

    ''' <summary>
    ''' For a Manchon weld only, inserts the sleeve block found by CsEuTpeUnion at the given point
    ''' on the piece's layer, rotated to Pts.Angle and scaled uniformly. It tags the block with
    ''' SS_SYM_XRECORD and records the link on Pts so a later Coupe weld can erase it. It returns
    ''' True on a cancelled diameter prompt or an exception.
    ''' </summary>
    Private Shared Function InsertUnion(ByVal TypePe As EuPeTypePe, ByVal TypeSoudure As EuPeTypeSoudure, ByVal Diamètre As Double, _
                                        ByVal PtInsUnion As Point3d, ByVal Blk As BlockReference, ByVal Pts As CsPts) As Boolean

        Dim Doc_Main As Database = HostApplicationServices.WorkingDatabase
        Dim Acd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Doc_Main.TransactionManager.StartTransaction

        ' Model space is opened for write before the Try because the new sleeve is appended there.
        Dim Blk_Tbl As BlockTable = Trans.GetObject(Doc_Main.BlockTableId, OpenMode.ForRead, True)
        Dim Blk_Def As BlockTableRecord = Trans.GetObject(Blk_Tbl.Item(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True)

        Dim Blk_Ref As BlockReference
        Dim UnionScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor

        Try

            ' A diameter is asked for only when the caller passes 0; an OK answer also becomes the
            ' new default diameter.
            If Diamètre = 0.0 Then
                Dim DBLPrmptOpts As New PromptDoubleOptions(ControlChars.CrLf & "Spécifiez un diamètre /")
                DBLPrmptOpts.AllowArbitraryInput = False
                DBLPrmptOpts.AllowNegative = False
                DBLPrmptOpts.AllowNone = False
                DBLPrmptOpts.AllowZero = False
                DBLPrmptOpts.UseDefaultValue = True
                DBLPrmptOpts.DefaultValue = CsAppEuPe.DefTpeDiamètre
                Dim DBLPrmptRes As PromptDoubleResult = Acd.GetDouble(DBLPrmptOpts)

                Select Case DBLPrmptRes.Status
                    Case PromptStatus.Cancel
                        InsertUnion = True
                    Case PromptStatus.Error
                    Case PromptStatus.OK
                        Diamètre = DBLPrmptRes.Value
                        CsAppEuPe.DefTpeDiamètre = Diamètre
                    Case Else
                End Select
            End If

            If TypeSoudure = EuPeTypeSoudure.Manchon Then
                Dim TpeUnion As New CsEuTpeUnion(Diamètre, TypePe)
                ' Nothing is inserted when no sleeve block definition matches the diameter and PE
                ' type.
                If TpeUnion.BlockFound Then
                    Blk_Ref = New BlockReference(PtInsUnion, TpeUnion.BlockId)
                    Blk_Ref.Layer = Blk.Layer
                    Blk_Ref.Rotation = MelviBex.CsAcFunctions.DegToRad(Pts.Angle)
                    Blk_Ref.ScaleFactors = New Scale3d(UnionScaleFactor)
                    ' (BlockUnit is read-only: the block definition's units) Blk_Ref.BlockUnit = UnitsValue.Millimeters

                    Blk_Def.AppendEntity(Blk_Ref)
                    ' Registering the new reference with the transaction makes it part of the
                    ' commit and of any rollback.
                    Trans.AddNewlyCreatedDBObject(Blk_Ref, True)
                    Dim SymInfos As ArrayList = CsSymInformations.SetInfosItem(TpeUnion.InfosItem)
                    CsXrecord.SetXrecord("SS_SYM_XRECORD", Blk_Ref, SymInfos)
                    Pts.AsUnion = True
                    Pts.UnionId = Blk_Ref.ObjectId
                    ' Saves the union flag and id on the weld point so later code can find and
                    ' erase this sleeve.
                    Pts.Update()
                End If
                TpeUnion = Nothing

            End If
            ' This transaction is nested inside the one in SetSoudureSym, so its changes are kept
            ' only when the outer transaction commits.
            Trans.Commit()

        Catch ex As Exception
            MessageBox.Show("SetUnionTpe Error" & ControlChars.CrLf & ControlChars.CrLf & ex.Message, "SSINSERTUPE", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Trans.Abort()
            Return True
        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Creates the shared weld data once and returns True only when it was created on this call; a
    ''' failure shows a message and returns False, leaving DatasPrTpe Nothing so GetSoudure uses its
    ''' fixed values.
    ''' </summary>
    Private Function SetDatasPrTpe() As Boolean
        Try
            If CsAppEuPe.DatasPrTpe Is Nothing Then
                CsAppEuPe.DatasPrTpe = New CsDatasPrTpe()
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'initilisation des Datas !." & ControlChars.CrLf & ex.Message, "SetDatasPrTpe", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region


End Class
