' Registers four AutoCAD commands (SSCOUDE, SSEMBRANCHEMENT, SSDEMBRANCHEMENT, SSREDUCTION), each
' of which collects dimensions in a form and turns them into a block. Each command loops on its
' form: a Retry result lets the user take one value from the drawing, and the form is then shown
' again until it closes with OK or Cancel. On OK the matching Set method draws entities in model
' space inside one transaction and builds a block definition from them under a name from
' GetBlockName. It then erases those entities and calls InsertElement so the user places a
' reference, which is exploded when the block option is off.
Option Compare Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.DatabaseServices

Imports MelviBex.CsRegistre
Imports MelviBex.CsSsObjets
Imports MelviBex.CpError
Imports LorbeNia
Imports SSAcShared.CsAcFunctions

Imports JallaVan
Imports SSAcShared.CsGeometrie
Imports SSAcShared.CsBlocks
Imports SSAcShared.CsInsertDynBlock
Imports SSAcShared.CsSymCommun

''' <summary>
''' The class keeps no fields beyond the four name prefixes, and each command and helper fetches the
''' active document, its editor and the working database on every call, so nothing carries over
''' between runs.
''' </summary>
Public Class CsAcSymParametric
    'Definition de Block
    Private Const DEF_COUDE_BLOCKNAME As String = "SSCOUDE_"
    Private Const DEF_EMBRANCHEMENT_BLOCKNAME As String = "SSEMB_"
    Private Const DEF_DEMBRANCHEMENT_BLOCKNAME As String = "SSDEMB_"
    Private Const DEF_REDUCTION_BLOCKNAME As String = "SSRED_"

#Region "Function"
    ''' <summary>
    ''' Builds a new definition name from a prefix by counting matching block table records in one
    ''' read pass. With prefix SSCOUDE_ and no match, the result is SSCOUDE__0 (the prefix plus
    ''' "_0"). Once that exists, a count of 1 gives SSCOUDE_1, and two matches then give SSCOUDE_2.
    ''' </summary>
    Private Function GetBlockName(ByVal DefBlockName As String) As String
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        Dim BB As Database = HostApplicationServices.WorkingDatabase
        ' The transaction only reads records here. It is committed on success, aborted on an
        ' AutoCAD exception, and disposed in Finally either way.
        Dim OpenedTransaction As Transaction = BB.TransactionManager.StartTransaction
        Dim DblkName As String = ""
        Dim DbCnt As Integer = 0

        Try
            Dim BlockTable As BlockTable = OpenedTransaction.GetObject(BB.BlockTableId, OpenMode.ForRead)
            ' The walk covers every record, including the model and paper space records. Their
            ' names begin with "*" but not "*U", so they leave DblkName blank and are not counted.
            For Each BTR_Id As ObjectId In BlockTable
                Dim curBlock As BlockTableRecord = OpenedTransaction.GetObject(BTR_Id, OpenMode.ForRead, False)
                ' The name is reset on each pass so that a "*" record which is not a dynamic "*U"
                ' block leaves it blank, instead of reusing the previous record's name and being
                ' counted a second time.
                DblkName = ""
                If curBlock.Name.StartsWith("*") Then
                    ' Because of Option Compare Text, this two-character test matches "*U" and
                    ' "*u" alike. Among such anonymous records, only those reporting
                    ' IsDynamicBlock contribute their name.
                    If Left(curBlock.Name, 2) = "*U" Then
                        Dim curBlkRs As BlockTableRecord = OpenedTransaction.GetObject(curBlock.ObjectId, OpenMode.ForRead, False)
                        If curBlkRs.IsDynamicBlock Then
                            DblkName = curBlkRs.Name
                        End If
                    End If
                Else
                    DblkName = curBlock.Name
                End If

                ' StartsWith is the .NET string method, so unlike the = and <> tests it stays
                ' case-sensitive. A record counts only when its name begins with the exact prefix.
                If DblkName <> "" AndAlso DblkName.StartsWith(DefBlockName) Then
                    DbCnt += 1
                End If
            Next
            ' The suffix is the count, not the highest existing suffix. With SSRED__0 and SSRED_1
            ' present, DbCnt is 2 and the new name is SSRED_2.
            If DbCnt > 0 Then
                DblkName = DefBlockName + DbCnt.ToString
            Else
                DblkName = DefBlockName + "_0"
            End If
            OpenedTransaction.Commit()
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception the message goes to the command line, the transaction is
            ' aborted, and DblkName is returned with whatever value it held when the exception was
            ' raised.
            EdtrActif.WriteMessage("*Error GetBlockId*")
            OpenedTransaction.Abort()
        Finally
            If OpenedTransaction IsNot Nothing Then OpenedTransaction.Dispose()
        End Try
        Return DblkName
    End Function

    '*****************************************************************************************************************************
    ' PROCEDURE     : GetPickPoint (VB.NET)
    '*****************************************************************************************************************************
    ' DESCRIPTION   : r cupérer un point avec l 'objet PromptPointOptions
    ' PARAMETRES    : Distance
    '*****************************************************************************************************************************
    Private Function GetPickPoint(ByRef Distance As Double) As Boolean
        ' Asks the editor for a distance and writes it into the ByRef argument. The commands use
        ' it to fill one numeric field of a form from the drawing instead of typing it in the
        ' dialog.
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor

        ' With PromptDistanceOptions the user may type a value or pick two points. In the second
        ' case the distance between the two points is the result.
        Dim PtDPO As PromptDistanceOptions = New PromptDistanceOptions _
        ("Distance, Spécifiez le premier Point ")
        Dim PdistancedObj As PromptDoubleResult = EdtrActif.GetDistance(PtDPO)

        ' Only an OK status writes Distance and returns True. Any other status falls through to
        ' the end of the function, which returns the Boolean default False and leaves the caller's
        ' variable as it was.
        If PdistancedObj.Status = PromptStatus.OK Then
            Distance = PdistancedObj.Value
            Return True
        End If
    End Function

    '******************************************************************************************
    ' PROCEDURE     : InsertElement
    '******************************************************************************************
    ' DESCRIPTION   	:Insertion du bloc
    ' PARAMETRES    : InsBlockName
    '                 Explose
    '******************************************************************************************
    Private Function InsertElement(ByVal InsBlockName As String, ByVal Explode As Boolean) As BlockReference
        ' Lets the user place a reference of an existing block definition through
        ' LorbeNia.CsInsertDynBlock and returns that reference. It returns Nothing when no name is
        ' given or when insertion raises an AutoCAD exception. The Set methods call it right after
        ' creating the definition, while their own transaction is still open.
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        Dim acBlkRef As BlockReference = Nothing

        Try
            ' With no name the function shows a message and leaves at once, returning the
            ' still-Nothing acBlkRef without reading or changing ANGBASE.
            If InsBlockName = "" Then
                MessageBox.Show("AUCUN NOM DE BLOC DANS LA FILE D'ATTENTE", "SSINSERT")
                Exit Function
            End If

            Dim LScaleFactor As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
            ' ANGBASE is saved and set to 0 for the insertion, so angles given while placing the
            ' block are measured from the positive X axis. The saved value is written back once
            ' InsertDynBlock returns.
            Dim angbase = CDbl(Core.Application.GetSystemVariable("ANGBASE"))
            Core.Application.SetSystemVariable("ANGBASE", 0)

            '----------Insert------------------------------------------------------------------
            Dim objToIns As CsInsertOptions
            ' Rotate and Mirror are switched on, and Explode is taken from the argument; every
            ' call in this class passes False and does its own explode afterwards when the block
            ' option is off. EnabledPosZ comes from the current-user registry value
            ' EnabledPositionZ under SSINSERT, with False as the default.
            objToIns = New CsInsertOptions("", InsBlockName) With {
                .LayerName = "",
                .ScaleFactor = LScaleFactor,
                .Rotate = True, .Mirror = True,
                .Explode = Explode,
                .EnabledPosZ = GetRegBOOL(MelviBex.RegRootKey.CU, "SSINSERT", "EnabledPositionZ", False)}
            acBlkRef = LorbeNia.CsInsertDynBlock.InsertDynBlock(objToIns)
            Core.Application.SetSystemVariable("ANGBASE", angbase)
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here. The error is reported both on the
            ' command line and in a message box, and the function returns acBlkRef as it stood;
            ' callers test that for Nothing before exploding.
            EdtrActif.WriteMessage(vbCrLf & "*SSINSERT Error*")
            MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'un symbole !." & vbNewLine & objErr.Message,
                "SSINSERT",
                 MessageBoxButtons.OK,
                 MessageBoxIcon.Error)
        End Try
        Return acBlkRef
    End Function

#End Region

#Region "Coude"
    <CommandMethod("SSCOUDE")>
    Public Sub CmdCoude()
        ' EDITMODE is False for the RT and DE licence types and True for any other. It is passed
        ' to the form's constructor and not used again in this method.
        Dim EDITMODE As Boolean = If(CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.RT Or
                    CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.DE, False, True)
        Dim ObjCoude As New CFCoude(EDITMODE)
        ' LDist is shared by every pick in the loop. GetPickPoint writes it only on success, and a
        ' form property is assigned from it only when that call returns True.
        Dim LDist As Double = 0
        With ObjCoude
            ' The form is shown again after each pass until it closes with OK or Cancel. Retry
            ' means the user pressed one of its pick buttons, while Abort, like any other result,
            ' simply reopens the form.
            Do
                ' ShowModalDialog runs the form as an AutoCAD modal dialog. The same form object
                ' is reused on every pass, so properties set in this loop are on the object when
                ' it reopens.
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjCoude)
                Select Case .DialogResult
                    Case DialogResult.Retry
                        Dim Errmsg As String = String.Empty
                        ' PickButton tells which field the user wants to take from the drawing.
                        ' The value obtained is written to the matching form property before the
                        ' form is shown again.
                        Select Case .PickButton
                            Case PkcButton.Angle
                                Try
                                    ' Errmsg is set before the prompt so that, if an AutoCAD
                                    ' exception escapes from the pick, the message box names the
                                    ' value being picked. PickButton is then reset to None.
                                    Errmsg = "Valeur de l'Angle incorrect !."
                                    Dim PrDoubleResult As LorbeNia.PrDoubleResult = New LorbeNia.PrDoubleResult
                                    ' GetAngle is asked for degrees, the unit SetCoude and the
                                    ' dialog give .Angle.
                                    PrDoubleResult = LorbeNia.CsGeometrie.GetAngle(LorbeNia.PickAglOptions.Poind3D,
                                                                        LorbeNia.AglResult.Degres)
                                    ' A cancelled angle prompt leaves .Angle unchanged, and the
                                    ' form reopens with its previous value.
                                    If PrDoubleResult.Status = PromptStatus.OK Then
                                        .Angle = PrDoubleResult.Value
                                    End If
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkcButton.None
                                End Try
                            Case PkcButton.Diamètre
                                Try
                                    Errmsg = "Valeur du Diamètre incorrect !."
                                    ' GetPickPoint returns False on cancel, so .Diamètre keeps its
                                    ' earlier value. A typed or picked distance replaces it.
                                    If GetPickPoint(LDist) Then .Diamètre = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkcButton.None
                                End Try
                            Case PkcButton.Rayon
                                Try
                                    Errmsg = "Valeur du Rayon incorrect !."
                                    If GetPickPoint(LDist) Then .Rayon = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkcButton.None
                                End Try
                            ' A PickButton with no matching case is cleared to None, and the loop
                            ' reopens the form without prompting.
                            Case Else
                                .PickButton = PkcButton.None
                        End Select
                    Case DialogResult.Abort
                    Case DialogResult.Cancel
                    Case DialogResult.OK
                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
            ' Only an OK result reaches SetCoude. Cancel ends the command with nothing drawn.
            If .DialogResult = DialogResult.OK Then
                SetCoude(ObjCoude)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Draws the bend from the form's Angle, Rayon and Diamètre around the origin, turns it into a
    ''' block, then inserts it. The three radii are Rayon - Diamètre/2 for the inner arc, Rayon +
    ''' Diamètre/2 for the outer arc, and Rayon for the axis. With Rayon 100 and Diamètre 40 they
    ''' are 80, 120 and 100.
    ''' </summary>
    Private Sub SetCoude(ByVal ObjCoude As CFCoude)

        Dim BB As Database = HostApplicationServices.WorkingDatabase
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        ' One transaction spans the drawing, the erasing of the temporary entities, and the calls
        ' to GetBlockName, CreateBlockSym and InsertElement. GetBlockName therefore starts its own
        ' transaction while this one is open, and this one is committed only after all of them
        ' return.
        Dim OpenedTransaction As Transaction = BB.TransactionManager.StartTransaction
        Dim ObjectIdCollection As ObjectIdCollection = New ObjectIdCollection
        Dim BlockTable As BlockTable = OpenedTransaction.GetObject(BB.BlockTableId, OpenMode.ForWrite)
        ' Entities are appended to model space first because CreateBlockSym takes their ObjectIds.
        ' They are erased again once the definition exists.
        Dim BlockTableRecord As BlockTableRecord = OpenedTransaction.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
        Dim PtOrg As New Point3d(0, 0, 0)
        Dim PtBase As Point3d
        Dim PtX, PtY, PtZ As Double

        Dim AcArc1 As Autodesk.AutoCAD.DatabaseServices.Arc = Nothing
        Dim AcArc2 As Autodesk.AutoCAD.DatabaseServices.Arc = Nothing
        Dim AcArc3 As Autodesk.AutoCAD.DatabaseServices.Arc = Nothing
        Dim AcCircle As Autodesk.AutoCAD.DatabaseServices.Circle = Nothing
        Dim AcLine As Autodesk.AutoCAD.DatabaseServices.Line = Nothing
        Dim AcPoint As Autodesk.AutoCAD.DatabaseServices.DBPoint = Nothing

        Dim AcNormal As Vector3d = New Vector3d(0, 0, 1)

        EdtrActif.WriteMessage(vbCrLf)

        Try
            With ObjCoude
                ' SetSSAxeLineType and SetComLayers run before any entity is built. The first
                ' one's result decides below whether the axis arc or circle gets the SSAXE
                ' linetype or ByBlock.
                Dim SetAXELineType As Boolean = LorbeNia.CsSymCommun.SetSSAxeLineType()
                LorbeNia.CsSymCommun.SetComLayers()
                ' The arc always ends at 270 degrees, the point (0, -r) straight below the origin,
                ' and sweeps .Angle degrees counter-clockwise up to it. For Angle 90 it runs from
                ' 180 to 270 degrees, that is from (-r, 0) to (0, -r).
                Dim StartAngle As Double = (270 - .Angle)
                Dim EndAngle As Double = StartAngle + .Angle
                ' Both bounds are converted because the Arc constructor takes radians. The end
                ' angle of 270 degrees becomes about 4.712.
                Dim StrAngle As Double = MelviBex.CsAcFunctions.DegToRad(StartAngle)
                Dim EndAngl As Double = MelviBex.CsAcFunctions.DegToRad(EndAngle)

                ' Below 360 degrees the bend is drawn with arcs. At 360 or more the same three
                ' radii are drawn as full circles.
                If .Angle < 360 Then
                    ' The inner arc exists only when its radius, Rayon - Diamètre/2, is positive.
                    ' With Rayon 15 and Diamètre 40 it would be -5, so it is skipped and AcArc1
                    ' stays Nothing.
                    If .Rayon > (.Diamètre / 2) Then
                        AcArc1 = New Autodesk.AutoCAD.DatabaseServices.Arc(PtOrg, (.Rayon - (.Diamètre / 2)), StrAngle, EndAngl)
                        ' Layer 0, the ByBlock linetype and colour index 0 (ByBlock) let each part
                        ' take its layer, colour and linetype from the block reference once it is
                        ' inserted.
                        AcArc1.Linetype = "ByBlock"
                        AcArc1.Layer = "0"
                        AcArc1.ColorIndex = 0
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcArc1))
                    End If

                    ' The outer arc is drawn whenever the angle is below 360, so AcArc2 is set
                    ' whenever the closing lines below read its end points.
                    AcArc2 = New Autodesk.AutoCAD.DatabaseServices.Arc(PtOrg, (.Rayon + (.Diamètre / 2)), StrAngle, EndAngl)

                    AcArc2.Linetype = "ByBlock"
                    AcArc2.Layer = "0"
                    AcArc2.ColorIndex = 0
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcArc2))

                    AcArc3 = New Autodesk.AutoCAD.DatabaseServices.Arc(PtOrg, .Rayon, StrAngle, EndAngl)
                    If SetAXELineType = True Then
                        AcArc3.Linetype = "SSAXE"
                        AcArc3.LinetypeScale = .EchTlAxe
                        AcArc3.ColorIndex = 0
                    Else
                        AcArc3.Linetype = "ByBlock"
                        AcArc3.LinetypeScale = .EchTlAxe
                        AcArc3.ColorIndex = 0
                    End If
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcArc3))
                Else

                    ' At 360 degrees or more the circles lie in the XY plane, with normal +Z.
                    ' AcCircle is reassigned for each circle only after its id has been stored in
                    ' ObjectIdCollection.
                    If .Rayon > (.Diamètre / 2) Then
                        AcCircle = New Autodesk.AutoCAD.DatabaseServices.Circle(PtOrg, AcNormal, (.Rayon - (.Diamètre / 2)))

                        AcCircle.Linetype = "ByBlock"
                        AcCircle.Layer = "0"
                        AcCircle.ColorIndex = 0
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcCircle))
                    End If

                    AcCircle = New Autodesk.AutoCAD.DatabaseServices.Circle(PtOrg, AcNormal, (.Rayon + (.Diamètre / 2)))

                    AcCircle.Linetype = "ByBlock"
                    AcCircle.Layer = "0"
                    AcCircle.ColorIndex = 0
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcCircle))

                    AcCircle = New Autodesk.AutoCAD.DatabaseServices.Circle(PtOrg, AcNormal, .Rayon)
                    If SetAXELineType = True Then
                        AcCircle.Linetype = "SSAXE"
                        AcCircle.LinetypeScale = .EchTlAxe
                        AcCircle.Layer = "0"
                        AcCircle.ColorIndex = 0
                    Else
                        AcCircle.Linetype = "ByBlock"
                        AcCircle.Layer = "0"
                        AcCircle.ColorIndex = 0
                    End If
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcCircle))

                End If

                ' OptFermé adds end faces. In a bend with an inner arc, each face joins the outer
                ' and inner arcs at the same angle. With Rayon 100 and Diamètre 40, the face at
                ' 270 degrees runs from (0, -120) to (0, -80).
                If .OptFermé = True Then
                    If .Angle < 360 Then
                        If .Rayon > (.Diamètre / 2) Then
                            ' AcArc1 is read only in the branch where it was created, because both
                            ' tests compare Rayon with Diamètre/2 in the same way.
                            AcLine = New Autodesk.AutoCAD.DatabaseServices.Line(AcArc2.StartPoint, AcArc1.StartPoint)
                            AcLine.Linetype = "ByBlock"
                            AcLine.Layer = "0"
                            AcLine.ColorIndex = 0
                            ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcLine))

                            AcLine = New Autodesk.AutoCAD.DatabaseServices.Line(AcArc2.EndPoint, AcArc1.EndPoint)
                            AcLine.Linetype = "ByBlock"
                            AcLine.Layer = "0"
                            AcLine.ColorIndex = 0
                            ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcLine))
                        Else

                            ' Without an inner arc, each end of the outer arc is joined to the
                            ' origin instead, closing the outline as a sector.
                            AcLine = New Autodesk.AutoCAD.DatabaseServices.Line(AcArc2.StartPoint, PtOrg)
                            AcLine.Linetype = "ByBlock"
                            AcLine.Layer = "0"
                            AcLine.ColorIndex = 0
                            ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcLine))

                            AcLine = New Autodesk.AutoCAD.DatabaseServices.Line(AcArc2.EndPoint, PtOrg)
                            AcLine.Linetype = "ByBlock"
                            AcLine.Layer = "0"
                            AcLine.ColorIndex = 0
                            ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcLine))

                        End If

                    Else
                        ' A full circle has no ends, so a single radial line is drawn along the
                        ' negative Y axis between the inner and outer radius. With Rayon 100 and
                        ' Diamètre 40 it runs from (0, -80) to (0, -120).
                        AcLine = New Autodesk.AutoCAD.DatabaseServices.Line(New Point3d(0, ((.Rayon - (.Diamètre / 2)) * -1), PtOrg.Z), New Point3d(0, ((.Rayon + (.Diamètre / 2)) * -1), PtOrg.Z))
                        AcLine.Linetype = "ByBlock"
                        AcLine.Layer = "0"
                        AcLine.ColorIndex = 0
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcLine))
                    End If
                End If

                ' OptCentreExt moves the base point away from the arc centre. Otherwise the base
                ' stays at the origin, the common centre of every arc and circle drawn above.
                If .OptCentreExt Then
                    PtX = PtOrg.X - .Rayon
                    ' From 90 degrees up, the base is fixed at (-Rayon, -Rayon). Below 90 the Y
                    ' offset is Rayon·tan(Angle/2), which equals Rayon at exactly 90, so both
                    ' branches agree there. For example, Rayon 100 and Angle 60 give tan 30° ≈
                    ' 0.577 and a base of (-100, -57.7).
                    If .Angle >= 90 Then
                        PtY = PtOrg.Y - (.Rayon)
                    Else
                        Dim A As Double = .Rayon * System.Math.Tan(MelviBex.CsAcFunctions.DegToRad(.Angle / 2))
                        PtY = PtOrg.Y - A
                    End If
                    PtZ = PtOrg.Z
                    PtBase = New Point3d(PtX, PtY, PtZ)
                Else
                    PtBase = PtOrg
                End If

                ' The optional marker point is placed at the base point, on layer SSYM_MARQUES
                ' rather than layer 0.
                If .OptMarques Then
                    AcPoint = New Autodesk.AutoCAD.DatabaseServices.DBPoint(PtBase)
                    AcPoint.Layer = "SSYM_MARQUES"
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPoint))
                End If

                ' The name is computed only after the geometry is built. It is used both for the
                ' new definition and for the insertion that follows.
                Dim BlockName As String = GetBlockName(DEF_COUDE_BLOCKNAME)
                ' CreateBlockSym receives the ids of the entities drawn above, the computed name,
                ' and PtBase as the base point, in millimetre units. The base chosen through
                ' OptCentreExt is therefore the point the user places on insertion.
                Dim BlockId As ObjectId = LorbeNia.CsBlocks.CreateBlockSym(ObjectIdCollection, BlockName, PtBase, UnitsValue.Millimeters, "")
                ' If no valid definition id comes back, nothing is erased or inserted, and the
                ' entities drawn above stay in model space when the transaction commits.
                If BlockId.IsValid Then
                    For Each Sym As ObjectId In ObjectIdCollection
                        ' Each temporary entity is reopened for write through this method's
                        ' transaction and erased, so model space keeps only what InsertElement
                        ' places.
                        CType(OpenedTransaction.GetObject(Sym, OpenMode.ForWrite), Entity).Erase()
                    Next
                    ' The user now places the new block interactively. InsertElement is told not
                    ' to explode, because exploding is decided here from OptBloc.
                    Dim pBlockId As BlockReference = InsertElement(BlockName, False)
                    ' pBlockId is Nothing when InsertElement got no name or failed, and then no
                    ' explode is attempted.
                    If .OptBloc = False AndAlso pBlockId IsNot Nothing Then
                        Dim LayerName As String = CsLayers.GetCurLayerName
                        ' The reference is exploded using the current layer name from CsLayers. It
                        ' is erased only if ExplodeBlock returns True; otherwise it stays in the
                        ' drawing.
                        If CsBlocks.ExplodeBlock(pBlockId, LayerName, False) Then
                            pBlockId.Erase()
                        End If
                    End If
                End If
            End With
            ' Committing here makes this method's model-space appends and erasures permanent
            ' together.
            OpenedTransaction.Commit()
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception anywhere above, the message names this method and the
            ' transaction is aborted, rolling back what it appended or erased. Other exception
            ' types are not caught here, though Finally still disposes the transaction.
            MessageBox.Show("Erreur lors de la création d'un élement !." & vbNewLine & objErr.Message, "SetCoude",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Error)
            OpenedTransaction.Abort()
        Finally
            If OpenedTransaction IsNot Nothing Then OpenedTransaction.Dispose()
        End Try
    End Sub

#End Region
#Region "Embranchement"

    <CommandMethod("SSEMBRANCHEMENT")>
    Public Sub CmdEmbranchement()
        Dim EDITMODE As Boolean = If(CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.RT Or
            CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.DE, False, True)
        ' The loop follows the same Retry, OK and Cancel protocol as CmdCoude. This form simply
        ' offers more pickable fields.
        Dim ObjEmbranchement As New CFEmbranchement(EDITMODE)
        Dim LDist As Double = 0
        With ObjEmbranchement
            Do
                ' This form is opened with its own ShowDialog instead of AutoCAD's
                ' ShowModalDialog. The loop still ends only on OK or Cancel.
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.Retry
                        Dim Errmsg As String = String.Empty
                        Select Case .PickButton
                            Case PkeButton.Angle
                                Try
                                    Errmsg = "Valeur de l'Angle incorrect !."
                                    Dim PrDoubleResult As LorbeNia.PrDoubleResult = New LorbeNia.PrDoubleResult
                                    ' Here the angle is requested in radians, not the degrees used
                                    ' by the bend command, and it is stored on the form as
                                    ' returned.
                                    PrDoubleResult = LorbeNia.CsGeometrie.GetAngle(LorbeNia.PickAglOptions.Poind3D,
                                                                        LorbeNia.AglResult.Radians)
                                    If PrDoubleResult.Status = PromptStatus.OK Then
                                        .Angle = PrDoubleResult.Value
                                    End If

                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.Diamètre
                                Try
                                    Errmsg = "Valeur du Diamètre incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre = LDist

                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.Diamètre1
                                Try
                                    Errmsg = "Valeur du Diamètre 1 incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre1 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.Hauteur
                                Try
                                    Errmsg = "Valeur de la Hauteur incorrect !."
                                    If GetPickPoint(LDist) Then .Hauteur = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.X1
                                Try
                                    Errmsg = "Valeur de X1 incorrect !."
                                    If GetPickPoint(LDist) Then .X1 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.X2
                                Try
                                    Errmsg = "Valeur de X2 incorrect !."
                                    If GetPickPoint(LDist) Then .X2 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case PkeButton.X3
                                Try
                                    Errmsg = "Valeur de X3 incorrect !."
                                    If GetPickPoint(LDist) Then .X3 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkeButton.None
                                End Try
                            Case Else
                                .PickButton = PkeButton.None
                        End Select
                    Case DialogResult.Abort
                    Case DialogResult.Cancel
                    Case DialogResult.OK
                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
            If .DialogResult = DialogResult.OK Then
                SetEmbranchement(ObjEmbranchement)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds this symbol from point lists held by the form: PtContour gives the outline and PtAxe
    ''' the axis segments. Every polyline is rotated 90 degrees about the origin before being
    ''' appended. The set then becomes a block and is inserted in the same sequence as in SetCoude.
    ''' </summary>
    Private Sub SetEmbranchement(ByVal ObjEmbranchement As CFEmbranchement)

        Dim BB As Database = HostApplicationServices.WorkingDatabase
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        Dim OpenedTransaction As Transaction = BB.TransactionManager.StartTransaction
        Dim ObjectIdCollection As ObjectIdCollection = New ObjectIdCollection
        Dim BlockTable As BlockTable = OpenedTransaction.GetObject(BB.BlockTableId, OpenMode.ForWrite)
        Dim BlockTableRecord As BlockTableRecord = OpenedTransaction.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
        Dim PtOrg As New Point3d(0, 0, 0)
        Dim PtBase As Point3d

        'Contour Element
        Dim AcPolyline As Autodesk.AutoCAD.DatabaseServices.Polyline

        Dim AcVertex As Point2d
        Dim AcCol As Point2dCollection

        Dim AcPoint As Autodesk.AutoCAD.DatabaseServices.DBPoint = Nothing

        EdtrActif.WriteMessage(vbCrLf)
        Try
            With ObjEmbranchement
                Dim SetAXELineType As Boolean = LorbeNia.CsSymCommun.SetSSAxeLineType()
                LorbeNia.CsSymCommun.SetComLayers()

                Dim MRotatation As Autodesk.AutoCAD.Geometry.Matrix3d = New Autodesk.AutoCAD.Geometry.Matrix3d
                ' A 90-degree rotation about Z through the origin maps (x, y) to (-y, x). For
                ' example, a contour point at (10, 0) ends up at (0, 10).
                MRotatation = Autodesk.AutoCAD.Geometry.Matrix3d.Rotation(MelviBex.CsAcFunctions.DegToRad(90), Vector3d.ZAxis, PtOrg)

                'Contour Element--------------------------------------------------
                AcCol = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtContour)

                ' An empty contour list skips the outline entirely, so only the axis and the
                ' marker, if any, go into the block.
                If AcCol.Count > 0 Then
                    ' Closed mode joins every contour point in list order, starting at index 0,
                    ' into one polyline with Closed set.
                    If .OptFermé = True Then
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        Dim index As Integer = 0
                        For Each AcVertex In AcCol
                            AcPolyline.AddVertexAt(index, AcVertex, 0, 0, 0)
                            index += 1
                        Next

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0
                        AcPolyline.Closed = True

                        AcPolyline.TransformBy(MRotatation)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                    Else
                        '1ERE ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline
                        ' Open mode splits the contour into three polylines using points 1-2, 3-5
                        ' and 6-7-0, so the list must hold at least eight points. AddVertexAt(0,
                        ' …) inserts at the front each time, which reverses the order: this piece
                        ' runs 2→1, and the others run 5→4→3 and 0→7→6.
                        AcPolyline.AddVertexAt(0, AcCol.Item(1), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0
                        AcPolyline.TransformBy(MRotatation)
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                        '2EME ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline
                        AcPolyline.AddVertexAt(0, AcCol.Item(3), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(4), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(5), 0, 0, 0)
                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0
                        AcPolyline.TransformBy(MRotatation)
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                        '3EME ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline
                        AcPolyline.AddVertexAt(0, AcCol.Item(6), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(7), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(0), 0, 0, 0)
                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0
                        AcPolyline.TransformBy(MRotatation)
                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                    End If
                End If

                'Axe Element--------------------------------------------------------
                AcCol = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtAxe)
                ' The axis uses the first four PtAxe points as two separate segments, 0-1 and 2-3,
                ' so at least four points are needed and any further points are not drawn.
                If AcCol.Count > 0 Then

                    '1ERE ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline
                    AcPolyline.AddVertexAt(0, AcCol.Item(0), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(1), 0, 0, 0)
                    ' SSAXE is assigned here whatever SetSSAxeLineType returned. The value stored
                    ' in SetAXELineType is not consulted in this method.
                    AcPolyline.Linetype = "SSAXE"
                    AcPolyline.LinetypeScale = ObjEmbranchement.EchTlAxe
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0
                    AcPolyline.TransformBy(MRotatation)
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                    '2EME ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline
                    AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(3), 0, 0, 0)
                    AcPolyline.Linetype = "SSAXE"
                    AcPolyline.LinetypeScale = ObjEmbranchement.EchTlAxe
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0
                    AcPolyline.TransformBy(MRotatation)
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                End If

                ' PtBase is never assigned in this method, so it keeps the Point3d default (0, 0,
                ' 0). The marker and the block's base point are therefore at the origin, which is
                ' also the centre of the 90-degree rotation.
                If .OptMarques Then
                    AcPoint = New Autodesk.AutoCAD.DatabaseServices.DBPoint(PtBase)
                    AcPoint.Layer = "SSYM_MARQUES"
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPoint))
                End If

                ' The definition, erasure, insertion and optional explode follow the same sequence
                ' as in SetCoude, using the SSEMB_ prefix.
                Dim BlockName As String = GetBlockName(DEF_EMBRANCHEMENT_BLOCKNAME)
                Dim BlockId As ObjectId = LorbeNia.CsBlocks.CreateBlockSym(ObjectIdCollection, BlockName, PtBase, UnitsValue.Millimeters, "")
                If BlockId.IsValid Then
                    For Each Sym As ObjectId In ObjectIdCollection
                        CType(OpenedTransaction.GetObject(Sym, OpenMode.ForWrite), Entity).Erase()
                    Next
                    Dim pBlockId As BlockReference = InsertElement(BlockName, False)
                    If .OptBloc = False AndAlso pBlockId IsNot Nothing Then
                        Dim LayerName As String = CsLayers.GetCurLayerName
                        If CsBlocks.ExplodeBlock(pBlockId, LayerName, False) Then
                            pBlockId.Erase()
                        End If
                    End If
                End If

            End With
            OpenedTransaction.Commit()
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la création d'un élement !." & vbNewLine & objErr.Message, "SetEmbranchement",
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Error)
            OpenedTransaction.Abort()
        Finally
            If OpenedTransaction IsNot Nothing Then OpenedTransaction.Dispose()
        End Try

    End Sub

#End Region
#Region "DEmbranchement"

    <CommandMethod("SSDEMBRANCHEMENT")>
    Public Sub CmdDEmbranchement()
        Dim EDITMODE As Boolean = If(CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.RT Or
            CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.DE, False, True)
        ' This uses the same dialog loop as the other commands, with only Diamètre, Diamètre1 and
        ' X2 pickable. Any other button is cleared to None.
        Dim ObjDEmbranchement As New CFDEmbranchement(EDITMODE)
        Dim LDist As Double = 0
        With ObjDEmbranchement
            Do
                .ShowDialog()
                Select Case .DialogResult
                    Case DialogResult.Retry
                        Dim Errmsg As String = String.Empty
                        Select Case .PickButton
                            Case PkdButton.Diamètre
                                Try
                                    Errmsg = "Valeur du Diamètre incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre = LDist

                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkdButton.None
                                End Try
                            Case PkdButton.Diamètre1
                                Try
                                    Errmsg = "Valeur du Diamètre 1 incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre1 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkdButton.None
                                End Try
                            Case PkdButton.X2
                                Try
                                    Errmsg = "Valeur de X2 incorrect !."
                                    If GetPickPoint(LDist) Then .X2 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkdButton.None
                                End Try
                            Case Else
                                .PickButton = PkdButton.None
                        End Select
                    Case DialogResult.Abort
                    Case DialogResult.Cancel
                    Case DialogResult.OK
                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
            If .DialogResult = DialogResult.OK Then
                SetDEmbranchement(ObjDEmbranchement)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Draws a circle of diameter Diamètre centred on the origin, plus the outline and axis pieces
    ''' given by the form's PtContour and PtAxe lists. It then creates and inserts a block in the
    ''' same way as the other Set methods.
    ''' </summary>
    Private Sub SetDEmbranchement(ByVal ObjDEmbranchement As CFDEmbranchement)

        Dim BB As Database = HostApplicationServices.WorkingDatabase
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        Dim OpenedTransaction As Transaction = BB.TransactionManager.StartTransaction
        Dim ObjectIdCollection As ObjectIdCollection = New ObjectIdCollection
        Dim BlockTable As BlockTable = OpenedTransaction.GetObject(BB.BlockTableId, OpenMode.ForWrite)
        Dim BlockTableRecord As BlockTableRecord = OpenedTransaction.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
        Dim PtOrg As New Point3d(0, 0, 0)
        Dim PtBase As Point3d


        Dim AcArc As Autodesk.AutoCAD.DatabaseServices.Circle = Nothing

        Dim AcNormal As Vector3d = New Vector3d(0, 0, 1)

        'Contour Element
        Dim AcPolyline As Autodesk.AutoCAD.DatabaseServices.Polyline

        Dim AcVertex As Point2d
        Dim AcCol As Point2dCollection

        Dim AcPoint As Autodesk.AutoCAD.DatabaseServices.DBPoint = Nothing

        EdtrActif.WriteMessage(vbCrLf)

        Try
            With ObjDEmbranchement
                Dim SetAXELineType As Boolean = LorbeNia.CsSymCommun.SetSSAxeLineType()
                LorbeNia.CsSymCommun.SetComLayers()

                Dim MRotatation As Autodesk.AutoCAD.Geometry.Matrix3d = New Autodesk.AutoCAD.Geometry.Matrix3d
                ' A rotation of DegToRad(0) is the identity, so the TransformBy calls below leave
                ' every entity where it was built.
                MRotatation = Autodesk.AutoCAD.Geometry.Matrix3d.Rotation(MelviBex.CsAcFunctions.DegToRad(0), Vector3d.ZAxis, PtOrg)


                ' The radius is half the diameter, so Diamètre 50 gives a circle of radius 25
                ' passing through (25, 0).
                AcArc = New Autodesk.AutoCAD.DatabaseServices.Circle(PtOrg, AcNormal, (.Diamètre / 2))
                AcArc.Linetype = "ByBlock"
                AcArc.Layer = "0"
                AcArc.ColorIndex = 0

                AcArc.TransformBy(MRotatation)

                ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcArc))

                'Contour Element--------------------------------------------------
                AcCol = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtContour)

                If AcCol.Count > 0 Then

                    ' Closed mode joins all contour points in order. Closed is not set on this
                    ' polyline, so it ends at the last point rather than returning to the first.
                    If .OptFermé = True Then
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        Dim index As Integer = 0
                        For Each AcVertex In AcCol
                            AcPolyline.AddVertexAt(index, AcVertex, 0, 0, 0)
                            index += 1
                        Next

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0

                        AcPolyline.TransformBy(MRotatation)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                    Else

                        '1ERE ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        ' Open mode makes two two-point pieces from points 0-1 and 2-3, each
                        ' stored in reverse by AddVertexAt(0, …) as 1→0 and 3→2. At least four
                        ' contour points are needed.
                        AcPolyline.AddVertexAt(0, AcCol.Item(0), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(1), 0, 0, 0)

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0

                        AcPolyline.TransformBy(MRotatation)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                        '2EME ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(3), 0, 0, 0)

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0

                        AcPolyline.TransformBy(MRotatation)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                    End If
                End If

                'Axe Element--------------------------------------------------------
                AcCol = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtAxe)

                ' The axis uses PtAxe points 0-1 and 2-3 as two segments with the SSAXE linetype
                ' and the EchTlAxe scale, as in SetEmbranchement.
                If AcCol.Count > 0 Then
                    '1ERE ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                    AcPolyline.AddVertexAt(0, AcCol.Item(0), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(1), 0, 0, 0)

                    AcPolyline.Linetype = "SSAXE"
                    AcPolyline.LinetypeScale = ObjDEmbranchement.EchTlAxe
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0

                    AcPolyline.TransformBy(MRotatation)

                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                    '2EME ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                    AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(3), 0, 0, 0)

                    AcPolyline.Linetype = "SSAXE"
                    AcPolyline.LinetypeScale = ObjDEmbranchement.EchTlAxe
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0

                    AcPolyline.TransformBy(MRotatation)

                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                End If

                ' PtBase is not assigned here either, so the marker and the block's base point are
                ' at (0, 0, 0), the circle's centre.
                If .OptMarques Then
                    AcPoint = New Autodesk.AutoCAD.DatabaseServices.DBPoint(PtBase)
                    AcPoint.Layer = "SSYM_MARQUES"
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPoint))
                End If

                Dim BlockName As String = GetBlockName(DEF_DEMBRANCHEMENT_BLOCKNAME)
                Dim BlockId As ObjectId = LorbeNia.CsBlocks.CreateBlockSym(ObjectIdCollection, BlockName, PtBase, UnitsValue.Millimeters, "")
                If BlockId.IsValid Then
                    For Each Sym As ObjectId In ObjectIdCollection
                        CType(OpenedTransaction.GetObject(Sym, OpenMode.ForWrite), Entity).Erase()
                    Next
                    Dim pBlockId As BlockReference = InsertElement(BlockName, False)
                    If .OptBloc = False AndAlso pBlockId IsNot Nothing Then
                        Dim LayerName As String = CsLayers.GetCurLayerName
                        If CsBlocks.ExplodeBlock(pBlockId, LayerName, False) Then
                            pBlockId.Erase()
                        End If
                    End If
                End If

            End With
            OpenedTransaction.Commit()
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la création d'un élement !." & vbNewLine & objErr.Message, "SetDEmbranchement",
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Error)
            OpenedTransaction.Abort()
        Finally
            If OpenedTransaction IsNot Nothing Then OpenedTransaction.Dispose()
        End Try
    End Sub

#End Region
#Region "Reduction"

    <CommandMethod("SSREDUCTION")>
    Public Sub CmdReduction()
        Dim EDITMODE = If(CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.RT Or CsAcAppTools.AcLicenceManager.TypeLicence = MelviBex.TypeLicence.DE, False, True)
        Dim ObjReduction As New CFReduction(EDITMODE)
        Dim LDist As Double = 0
        With ObjReduction
            Do
                .ShowDialog()
                Select Case .DialogResult
                    Case System.Windows.Forms.DialogResult.Retry
                        Dim Errmsg As String = String.Empty
                        Select Case .PickButton
                            Case PkrButton.Diamètre
                                Try
                                    Errmsg = "Valeur du Diamètre incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre = LDist

                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case PkrButton.Diamètre1
                                Try
                                    Errmsg = "Valeur du Diamètre 1 incorrect !."
                                    If GetPickPoint(LDist) Then .Diamètre1 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case PkrButton.H0
                                Try
                                    Errmsg = "Valeur de la Hauteur incorrect !."
                                    If GetPickPoint(LDist) Then .H0 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case PkrButton.h
                                Try
                                    Errmsg = "Valeur de X1 incorrect !."
                                    If GetPickPoint(LDist) Then .h = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case PkrButton.h1
                                Try
                                    Errmsg = "Valeur de X2 incorrect !."
                                    If GetPickPoint(LDist) Then .h1 = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case PkrButton.A
                                Try
                                    Errmsg = "Valeur de X3 incorrect !."
                                    If GetPickPoint(LDist) Then .A = LDist
                                Catch Err As Autodesk.AutoCAD.Runtime.Exception
                                    MessageBox.Show(Errmsg, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .PickButton = PkrButton.None
                                End Try
                            Case Else
                                .PickButton = PkrButton.None
                        End Select

                    Case System.Windows.Forms.DialogResult.Cancel
                    Case DialogResult.Abort
                    Case DialogResult.OK
                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
            If .DialogResult = DialogResult.OK Then
                SetReduction(ObjReduction)

            End If
        End With


    End Sub
    ''' <summary>
    ''' Draws this symbol from the form's contour and axis points. Each entity is moved down by half
    ''' the Diamètre and then mirrored across the X axis, and the block is based at the origin.
    ''' </summary>
    Private Sub SetReduction(ByVal ObjReduction As CFReduction)

        Dim BB As Database = HostApplicationServices.WorkingDatabase
        Dim DocActif As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim EdtrActif As Editor = DocActif.Editor
        Dim OpenedTransaction As Transaction = BB.TransactionManager.StartTransaction
        Dim ObjectIdCollection As ObjectIdCollection = New ObjectIdCollection
        Dim BlockTable As BlockTable = OpenedTransaction.GetObject(BB.BlockTableId, OpenMode.ForWrite)
        Dim BlockTableRecord As BlockTableRecord = OpenedTransaction.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
        Dim PtOrg As New Point3d(0, 0, 0)
        ' PtBase here serves only as the displacement target, (0, -Diamètre/2), for example (0,
        ' -50) for Diamètre 100. The block itself is based at PtOrg.
        Dim PtBase As Point3d = New Point3d(0, ((ObjReduction.Diamètre / 2) * -1), 0)

        'Contour Element
        Dim AcPolyline As Autodesk.AutoCAD.DatabaseServices.Polyline

        Dim AcVertex As Point2d
        Dim AcCol As Point2dCollection
        Dim AcColAxe As Point2dCollection

        Dim AcPoint As Autodesk.AutoCAD.DatabaseServices.DBPoint = Nothing

        EdtrActif.WriteMessage(vbCrLf)

        Try
            With ObjReduction
                Dim SetAXELineType As Boolean = LorbeNia.CsSymCommun.SetSSAxeLineType()
                LorbeNia.CsSymCommun.SetComLayers()

                ' The displacement shifts by (0, -Diamètre/2), and the mirror plane passes through
                ' the origin with normal Y, so it turns y into -y. Applied in that order, a point
                ' (x, y) becomes (x, Diamètre/2 - y). With Diamètre 100, (20, 10) goes to (20,
                ' -40) and then to (20, 40).
                Dim DispVector As Matrix3d = Matrix3d.Displacement(PtOrg.GetVectorTo(PtBase))
                ' Each entity gets the displacement first and the mirror second. Reversing the
                ' order would give (x, -y - Diamètre/2) instead, which places the shape on the
                ' other side of the X axis.
                Dim Mirror As Matrix3d = Matrix3d.Mirroring(New Plane(PtOrg, Vector3d.YAxis))


                'Contour Element--------------------------------------------------
                AcCol = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtContour)

                ' The contour list is kept in AcCol because it is used twice: once for the outline
                ' and again below for the two cross segments.
                If AcCol.Count > 0 Then

                    ' Closed mode joins all contour points in order into one polyline with Closed
                    ' set.
                    If .OptFermé = True Then
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        Dim index As Integer = 0
                        For Each AcVertex In AcCol
                            AcPolyline.AddVertexAt(index, AcVertex, 0, 0, 0)
                            index += 1
                        Next

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0
                        AcPolyline.Closed = True

                        AcPolyline.TransformBy(DispVector)
                        AcPolyline.TransformBy(Mirror)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                    Else

                        '1ERE ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        ' Open mode uses points 1-4 for one polyline and 5, 6, 7, 0 for the other.
                        ' Inserting each vertex at index 0 stores them reversed, as 4→3→2→1 and
                        ' 0→7→6→5, so eight contour points are required.
                        AcPolyline.AddVertexAt(0, AcCol.Item(1), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(3), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(4), 0, 0, 0)

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0

                        AcPolyline.TransformBy(DispVector)
                        AcPolyline.TransformBy(Mirror)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                        '2EME ELEMENT
                        AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                        AcPolyline.AddVertexAt(0, AcCol.Item(5), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(6), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(7), 0, 0, 0)
                        AcPolyline.AddVertexAt(0, AcCol.Item(0), 0, 0, 0)

                        AcPolyline.Linetype = "ByBlock"
                        AcPolyline.Layer = "0"
                        AcPolyline.ColorIndex = 0

                        AcPolyline.TransformBy(DispVector)
                        AcPolyline.TransformBy(Mirror)

                        ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                    End If
                End If

                'Axe Element--------------------------------------------------------
                AcColAxe = LorbeNia.CsGeometrie.ConvertPointsFToPoint2D(.PtAxe)

                ' Here every PtAxe point is used, in list order, as one continuous axis polyline,
                ' rather than as separate two-point segments.
                If AcColAxe.Count > 0 Then
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                    Dim index As Integer = 0
                    For Each AcVertex In AcColAxe
                        AcPolyline.AddVertexAt(index, AcVertex, 0, 0, 0)
                        index += 1
                    Next

                    AcPolyline.Linetype = "SSAXE"
                    AcPolyline.LinetypeScale = ObjReduction.EchTlAxe
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0

                    AcPolyline.TransformBy(DispVector)
                    AcPolyline.TransformBy(Mirror)

                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                End If

                ' Two extra segments are drawn whenever the contour list is not empty, whether or
                ' not the outline is closed: point 2 to point 7 and point 3 to point 6. Each gets
                ' the same displacement and mirror as the outline.
                If AcCol.Count > 0 Then
                    '1ERE ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                    AcPolyline.AddVertexAt(0, AcCol.Item(2), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(7), 0, 0, 0)

                    AcPolyline.Linetype = "ByBlock"
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0

                    AcPolyline.TransformBy(DispVector)
                    AcPolyline.TransformBy(Mirror)

                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))

                    '2EME ELEMENT
                    AcPolyline = New Autodesk.AutoCAD.DatabaseServices.Polyline

                    AcPolyline.AddVertexAt(0, AcCol.Item(3), 0, 0, 0)
                    AcPolyline.AddVertexAt(1, AcCol.Item(6), 0, 0, 0)

                    AcPolyline.Linetype = "ByBlock"
                    AcPolyline.Layer = "0"
                    AcPolyline.ColorIndex = 0

                    AcPolyline.TransformBy(DispVector)
                    AcPolyline.TransformBy(Mirror)

                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPolyline))
                End If


                ' The marker goes at the origin rather than at PtBase, matching the base point
                ' given to CreateBlockSym. A form contour point at (0, Diamètre/2) is the one that
                ' lands there after the two transforms.
                If .OptMarques Then
                    AcPoint = New Autodesk.AutoCAD.DatabaseServices.DBPoint(PtOrg)
                    AcPoint.Layer = "SSYM_MARQUES"
                    ObjectIdCollection.Add(BlockTableRecord.AppendEntity(AcPoint))
                End If

                Dim BlockName As String = GetBlockName(DEF_REDUCTION_BLOCKNAME)
                ' The rest follows SetCoude's sequence: a definition from the collected ids,
                ' erasure of the temporary entities, interactive insertion, and an explode onto
                ' the current layer when OptBloc is off.
                Dim BlockId As ObjectId = LorbeNia.CsBlocks.CreateBlockSym(ObjectIdCollection, BlockName, PtOrg, UnitsValue.Millimeters, "")
                If BlockId.IsValid Then
                    For Each Sym As ObjectId In ObjectIdCollection
                        CType(OpenedTransaction.GetObject(Sym, OpenMode.ForWrite), Entity).Erase()
                    Next
                    Dim pBlockId As BlockReference = InsertElement(BlockName, False)
                    If .OptBloc = False AndAlso pBlockId IsNot Nothing Then
                        Dim LayerName As String = CsLayers.GetCurLayerName
                        If CsBlocks.ExplodeBlock(pBlockId, LayerName, False) Then
                            pBlockId.Erase()
                        End If
                    End If
                End If

            End With
            OpenedTransaction.Commit()
        Catch objErr As Autodesk.AutoCAD.Runtime.Exception
            ' As in the other Set methods, only AutoCAD runtime exceptions are reported and abort
            ' the transaction. The message caption names SetReduction.
            MessageBox.Show("Erreur lors de la création d'un élement !." & vbNewLine & objErr.Message, "SetReduction",
                         MessageBoxButtons.OK,
                         MessageBoxIcon.Error)
            OpenedTransaction.Abort()
        Finally
            If OpenedTransaction IsNot Nothing Then OpenedTransaction.Dispose()
        End Try

    End Sub
#End Region

End Class
