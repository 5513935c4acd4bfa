' Creates and maintains multileader labels for percement blocks in the active AutoCAD drawing. The
' SSINSERTPERETI command checks that the picked block is a percement, then InsertPerEti builds the
' label attributes from the block's infos and resolves the target layer. It places the leader
' through CsAcPercementEtiJig via one of the SetPerMleader overloads and finally links the leader
' and the percement to each other by their handles. The SSPERH and SSPERV leader styles are built
' on demand by GetStyleMleaderPer and CreatePerEtiStyle, whose block content comes from
' GetPerEti_H or GetPerEti_V. SSMAJPERETI re-points existing labels to the currently configured
' blocks, and SSECHETIPER rescales every percement label in model space. Every setting read or
' written here lives under the SSPERCEMENT key of HKEY_CURRENT_USER, and Option Compare Text makes
' all string comparisons in the class case-insensitive.
Option Compare Text

Imports LorbeNia
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports GarriVia
Imports MelviBex
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports AcColor = Autodesk.AutoCAD.Colors.Color

Public Class CsAcPercementEti

#Region "Insert Nouvelle étiquette"

    ''' <summary>
    ''' Entry command for labelling one percement: it checks the licence, asks for one block and
    ''' hands it to InsertPerEti only when its xrecord marks it as an SSPERCEMENT object of
    ''' SELREVEL.
    ''' </summary>
    <CommandMethod("SSINSERTPERETI")>
    Public Sub CmdInsertPerEti()

        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Return

        ' The IsValid and IsErased test below is the only guard on the returned id, so an unusable
        ' selection ends the command without any message.
        Dim perId As ObjectId = CsGetEntity.SelectBlock("" & vbCrLf & "Sélectionnez un percement : ", "")

        If perId.IsValid = True And perId.IsErased = False Then

            ' Only blocks carrying the SELREVEL/SSPERCEMENT object type are tagged; any other block
            ' gets a warning.
            If CsXrecord.IsSSobjectType(perId, "SELREVEL", "SSPERCEMENT", "") = True Then
                InsertPerEti(perId)
            Else
                MessageBox.Show("Cet Objet n'est pas un percement !.", "Sélectionnez un percement", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Re-targets the block content of existing percement labels chosen by the user, so that a
    ''' change of the EtiName_H or EtiName_V settings can be applied to labels already in the
    ''' drawing; no licence check is made here.
    ''' </summary>
    <CommandMethod("SSMAJPERETI")>
    Public Sub MajPerEti()

        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor

        ' The registry value is a drawing file name, such as the default SSPERHETI.dwg, and it
        ' goes through RemoveDwgExtention before being used as a block definition name.
        Dim EtiName_H As String = CsAcStringExtensions.RemoveDwgExtention(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_H", "SSPERHETI.dwg", False))
        Dim BlockId_H As ObjectId
        Dim EtiName_V As String = CsAcStringExtensions.RemoveDwgExtention(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_V", "SSPERVETI.dwg", False))

        ' When the definition is absent, BlockId_H keeps its default ObjectId.Null, so its IsValid
        ' test fails later and SSPERH labels are left as they are.
        If CsBlocks.ExistBlockDefinition(EtiName_H) = True Then
            BlockId_H = CsBlocks.GetBlockId(EtiName_H)
        End If

        Dim BlockId_V As ObjectId
        ' Same rule for the vertical block: with no definition, SSPERV labels are not touched.
        If CsBlocks.ExistBlockDefinition(EtiName_V) = True Then
            BlockId_V = CsBlocks.GetBlockId(EtiName_V)
        End If

        Dim ObjIdColl As New ObjectIdCollection
        ObjIdColl = CsGetEntity.GetSelection("Choix des objets :")

        Dim ObjId As ObjectId

        If ObjIdColl.Count > 0 Then

            Using AcTrans As Transaction = AcDb.TransactionManager.StartTransaction

                Try

                    For Each ObjId In ObjIdColl

                        If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then

                            ' Entities are opened for read; UpgradeOpen is called only on leaders
                            ' that really change, so unchanged leaders are not modified.
                            Dim AcEnt As Entity = CType(AcTrans.GetObject(ObjId, OpenMode.ForRead, False), Entity)

                            If TypeOf AcEnt Is MLeader Then

                                Dim AcMleader As MLeader = CType(AcEnt, MLeader)
                                Dim AcMleaderStyle As MLeaderStyle = CType(AcTrans.GetObject(AcMleader.MLeaderStyle, OpenMode.ForWrite, False), MLeaderStyle)
                                Dim StyleName As String = CsMleader.GetMleaderStyleName(AcMleader.MLeaderStyle)
                                ' Each leader's style name is echoed to the command line, which
                                ' shows which labels the Select Case below could match.
                                AcEd.WriteMessage(vbCrLf & StyleName)

                                ' Leaders without block content, such as text-only leaders, are
                                ' skipped.
                                If AcMleader.BlockContentId.IsValid Then

                                    ' Under Option Compare Text this match is case-insensitive, so
                                    ' a style named "ssperh" is handled like "SSPERH"; other style
                                    ' names fall through and are left alone.
                                    Select Case StyleName
                                        Case "SSPERH"
                                            ' The Equals test skips leaders that already use the
                                            ' configured block, so they are neither upgraded nor
                                            ' written.
                                            If BlockId_H.IsValid AndAlso Not BlockId_H.Equals(AcMleader.BlockContentId) Then
                                                AcMleader.UpgradeOpen()
                                                AcMleader.BlockContentId = BlockId_H
                                            End If
                                        Case "SSPERV"
                                            If BlockId_V.IsValid AndAlso Not BlockId_V.Equals(AcMleader.BlockContentId) Then
                                                AcMleader.UpgradeOpen()
                                                AcMleader.BlockContentId = BlockId_V
                                            End If
                                    End Select

                                End If

                            End If

                        End If

                    Next

                    ' Commit is reached only after the whole loop; an AutoCAD exception jumps past
                    ' it, and disposing the uncommitted transaction discards every change made in
                    ' this run.
                    AcTrans.Commit()

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show("SSMAJPERETI Error" & vbCrLf & ex.Message, "SSMAJPERETI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try

            End Using

        End If

    End Sub

    ''' <summary>
    ''' Builds and places one label for a percement and links the two objects. The final size is the
    ''' drawing factor times the EtiScale setting; for example, a GetScaleFactor of 50 and an
    ''' EtiScale of 1 give 50 to the jig.
    ''' </summary>
    Public Sub InsertPerEti(ByVal PerId As ObjectId)

        Dim ScaleFactor As Double
        ScaleFactor = CsAcFunctions.GetScaleFactor

        Try

            If PerId.IsValid = True And PerId.IsErased = False Then

                ' ObjPerInfos must be set before GetPerEtiLayer runs, because that function reads
                ' its TypePer.
                ObjPerInfos = New CsAcPercementInfos(PerId)

                ' This cleanup runs before the new leader exists; HandleEti is then overwritten
                ' with the new leader's handle once placement succeeds.
                If ObjPerInfos.AsEtiquette = True Then 'Etiquette existante pour cette percement
                    ObjPerInfos.DeleteEtiquette()
                End If

                Dim EtiAttColl As MleaderAttributeColl
                EtiAttColl = GetEtiAttrColl(ObjPerInfos.PerInfosItem)

                ' An empty string comes back when the label layer option for this direction is
                ' turned off.
                Dim EtiLayerName As String = GetPerEtiLayer()
                Dim EtiScaleFactor As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiScale", 1, False)
                ' OptPointEti selects the overload that prompts for the arrow tip; otherwise
                ' CsGetEntity.PikedPoint is reused as the tip and only the label position is
                ' dragged.
                If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptPointEti", False) = True Then
                    MleaderObjId = SetPerMleader(EtiAttColl, ObjPerInfos.TypePer, EtiLayerName, ScaleFactor * EtiScaleFactor)
                Else
                    MleaderObjId = SetPerMleader(CsGetEntity.PikedPoint, EtiAttColl, ObjPerInfos.TypePer, EtiLayerName, ScaleFactor * EtiScaleFactor)
                End If

                ' SetPerMleader returns ObjectId.Null on a licence failure, a missing style, a
                ' cancelled prompt or a failed append, and in those cases no links are written.
                If MleaderObjId.IsValid = True And MleaderObjId.IsErased = False Then

                    ' First half of the two-way link: the percement's infos store the leader
                    ' handle as a Long, and UpdatePerInfos saves them.
                    With ObjPerInfos
                        'Lien sur etiquette
                        .HandleEti = MleaderObjId.Handle.Value
                        .UpdatePerInfos() 'MaJ infos percement
                    End With

                    'SetXRecord lien Percement / Etiquette
                    Dim EtiInfos As CsEtiInformations
                    ' Second half of the link: the leader receives an xrecord that carries its own
                    ' type, its own handle and the percement's handle.
                    EtiInfos = New CsEtiInformations
                    With EtiInfos
                        .EtiType = SSEtiType.TypePercementEti
                        .HandleEti = MleaderObjId.Handle.Value
                        .HandleObject = PerId.Handle.Value
                    End With
                    EtiInfos.SetAt(MleaderObjId)

                End If

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'une étiquette !." & vbCrLf & ex.Message, "SSINSERTPERETI", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the label layer name for ObjPerInfos.TypePer. When OptUseCadNorm is off, the name is
    ''' read straight from the registry; when it is on, the registry holds an alias that
    ''' GetAliasLayer resolves. OptHVLayers picks separate H and V layers or the shared HV layer.
    ''' For example, a Vertical percement with OptUseCadNorm off, OptLayerEti_V on and OptHVLayers
    ''' off gets LayerEti_HV, which defaults to SSPERCEMENT_H_ETI. A type other than Horizontal,
    ''' None or Vertical, or a disabled OptLayerEti option, leaves String.Empty.
    ''' </summary>
    Private Function GetPerEtiLayer() As String

        Dim EtiLayername As String = String.Empty

        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptUseCadNorm", False) = False Then

            Select Case ObjPerInfos.TypePer

                ' A percement with no direction (None) is labelled on the horizontal layer.
                Case SylaVo.TypePer.Horizontal, SylaVo.TypePer.None

                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptLayerEti_H", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", True) = True Then
                            EtiLayername = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_H", "SSPERCEMENT_H_ETI", False)
                        Else
                            EtiLayername = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_HV", "SSPERCEMENT_H_ETI", False)
                        End If

                    End If

                Case SylaVo.TypePer.Vertical

                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptLayerEti_V", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", True) = True Then
                            EtiLayername = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_V", "SSPERCEMENT_V_ETI", False)
                        Else
                            EtiLayername = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LayerEti_HV", "SSPERCEMENT_H_ETI", False)
                        End If

                    End If

            End Select

        Else 'Cas Cadnormes
            Select Case ObjPerInfos.TypePer
                ' Same direction rules as the plain branch, with the registry value used as a CAD
                ' standard alias.
                Case SylaVo.TypePer.Horizontal, SylaVo.TypePer.None

                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptLayerEti_H", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", True) = True Then
                            EtiLayername = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_H", "SSPERCEMENT_H_ETI", False), TypeCadNorm.Layer)
                        Else
                            EtiLayername = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_HV", "SSPERCEMENT_H_ETI", False), TypeCadNorm.Layer)
                        End If
                    End If

                Case SylaVo.TypePer.Vertical

                    If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptLayerEti_V", True) = True Then
                        If CsRegistre.GetRegBOOL(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "OptHVLayers", True) = True Then
                            EtiLayername = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_V", "PER_ETI_V", False), TypeCadNorm.Layer)
                        Else
                            EtiLayername = CsAcCadNormes.GetAliasLayer(CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "AliasNameEti_HV", "SSPERCEMENT_H_ETI", False), TypeCadNorm.Layer)
                        End If
                    End If

            End Select
        End If

        Return EtiLayername

    End Function

#End Region

#Region "Etiquette Percement Nouvelle Etiquette Style"

    ''' <summary>
    ''' Edit Style d'étiquette de Percement
    ''' </summary>
    <CommandMethod("SSNEWSTYLETIPER")>
    Public Shared Sub NewPerMleader()
        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Return

        ' The two styles are built one after the other, and the Boolean results of
        ' CreatePerEtiStyle are not checked.
        CreatePerEtiStyle(TypePer.Horizontal)
        CreatePerEtiStyle(TypePer.Vertical)

    End Sub

    ''' <summary>
    ''' Returns the leader style name for a direction and creates that style first when it is
    ''' missing. Vertical maps to SSPERV, and Horizontal, None or any other value maps to SSPERH.
    ''' When creation fails, StyleOk is False and an empty name is returned; the callers then depend
    ''' on their StyleId validity test to stop.
    ''' </summary>
    Public Shared Function GetStyleMleaderPer(ByVal TypePer As TypePer) As String

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim StyleOk As Boolean = True
        Dim StyleName As String = String.Empty

        ' MleaderObjId is reset to Null here, before any style lookup or creation.
        MleaderObjId = ObjectId.Null

        Select Case TypePer
            Case SylaVo.TypePer.Vertical
                If CsMleader.ExistMleaderStyle("SSPERV") = False Then
                    StyleOk = CreatePerEtiStyle(SylaVo.TypePer.Vertical)
                End If
            Case SylaVo.TypePer.Horizontal
                If CsMleader.ExistMleaderStyle("SSPERH") = False Then
                    StyleOk = CreatePerEtiStyle(SylaVo.TypePer.Horizontal)
                End If
            Case Else
                If CsMleader.ExistMleaderStyle("SSPERH") = False Then
                    StyleOk = CreatePerEtiStyle(SylaVo.TypePer.Horizontal)
                End If
        End Select

        If StyleOk = True Then
            Select Case TypePer
                Case SylaVo.TypePer.Vertical
                    StyleName = "SSPERV"
                Case SylaVo.TypePer.Horizontal
                    StyleName = "SSPERH"
                Case Else
                    StyleName = "SSPERH"
            End Select
        End If

        Return StyleName

    End Function

    ''' <summary>
    ''' Command that asks for one scale and applies it to every percement label in model space. The
    ''' default shown is LastEtiScale, falling back to EtiScale and then to 2; for example, with
    ''' neither value stored, the prompt proposes 2.
    ''' </summary>
    <CommandMethod("SSECHETIPER")>
    Public Sub CmdEchEtiPer()

        Dim Cancel As Boolean
        Dim EtiScale As Double

        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Return

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor

        Dim PrDblOpts As New PromptDoubleOptions(vbCrLf & "Echelle de l'étiquette")
        With PrDblOpts
            .UseDefaultValue = True
            ' Negative and zero values are refused at the prompt, so MajMleaderPer only ever
            ' receives a scale greater than 0.
            .AllowNegative = False
            .AllowNone = True
            .AllowZero = False
            .DefaultValue = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LastEtiScale", CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiScale", 2, False), False)
        End With

        Dim PrDblRes As PromptDoubleResult = AcEd.GetDouble(PrDblOpts)

        Select Case PrDblRes.Status
            ' A None status is treated like a cancel, so nothing is rescaled and LastEtiScale is
            ' not saved.
            Case PromptStatus.Cancel, PromptStatus.Error, PromptStatus.None
                Cancel = True
            Case PromptStatus.OK
                EtiScale = PrDblRes.Value
        End Select

        If Cancel = False Then

            Dim ObjIdColl As ObjectIdCollection = MajMleaderPer(EtiScale)
            ' The scale is stored even when no label was found, so the next prompt proposes it as
            ' the default.
            CsRegistre.SetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "LastEtiScale", EtiScale, False)

            If ObjIdColl.Count > 0 Then
                AcEd.WriteMessage(vbCrLf & ObjIdColl.Count.ToString & " étiquette(s) mis à jour...")
            Else
                AcEd.WriteMessage(vbCrLf & "Aucune étiquette mis à jour...")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets Scale on each MLeader in model space whose style is SSPERH or SSPERV, with names
    ''' compared case-insensitively, and returns the ids it changed. Leaders in paper space layouts
    ''' or inside block definitions are not visited.
    ''' </summary>
    Private Function MajMleaderPer(ByVal ScaleEti As Double) As ObjectIdCollection

        Dim ObjIdColl As New ObjectIdCollection
        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim AcTrans As Transaction = AcDb.TransactionManager.StartTransaction

        Try

            ' The Using block disposes the transaction, so an exception before Commit discards all
            ' the scale changes, and the error is only reported on the command line.
            Using AcTrans

                Dim AcBlkTbl As BlockTable = CType(AcTrans.GetObject(AcDb.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim AcBlkTblRec As BlockTableRecord = CType(AcTrans.GetObject(AcBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)

                For Each ObjId As ObjectId In AcBlkTblRec

                    If Not ObjId.IsErased And ObjId.IsValid Then

                        Dim AcEnt As Entity = CType(AcTrans.GetObject(ObjId, OpenMode.ForRead, False), Entity)

                        If TypeOf AcEnt Is MLeader Then

                            Dim AcMleader As MLeader = CType(AcEnt, MLeader)
                            Dim AcMleaderStyle As MLeaderStyle = CType(AcTrans.GetObject(AcMleader.MLeaderStyle, OpenMode.ForRead, False), MLeaderStyle)

                            If AcMleaderStyle.Name = "SSPERH" Or AcMleaderStyle.Name = "SSPERV" Then
                                Dim BlockPos As Point3d = AcMleader.BlockPosition
                                ' Only matching leaders are upgraded to write; every other entity
                                ' stays open for read.
                                AcMleader.UpgradeOpen()
                                AcMleader.Scale = ScaleEti
                                ObjIdColl.Add(ObjId)
                            End If

                        End If

                    End If

                Next

                AcTrans.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage("MajMleaderPer *Error*")
        End Try

        Return ObjIdColl

    End Function

    ''' <summary>
    ''' Overload used when the arrow tip is already known: it lets the user drag the label with the
    ''' jig and then appends the jig's leader to model space. It returns the new leader's id, or
    ''' ObjectId.Null after a licence failure, a missing style, a cancel or an AutoCAD error during
    ''' the append.
    ''' </summary>
    Public Shared Function SetPerMleader(ByVal ArrowPoint As Point3d, ByVal AttributeColl As MleaderAttributeColl, ByVal TypePer As TypePer, ByVal EtiLayerName As String, ByVal ScaleFactor As Double) As ObjectId

        Dim AcEd As Editor
        Dim AcDb As Database
        Dim Cancel As Boolean

        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Return ObjectId.Null

        AcEd = AcApp.DocumentManager.MdiActiveDocument.Editor
        AcDb = HostApplicationServices.WorkingDatabase

        Dim EtiJig As CsAcPercementEtiJig = Nothing
        Dim MleaderId As ObjectId = ObjectId.Null
        ' GetStyleMleaderPer may create the style as a side effect; an empty name from it gives a
        ' style id that the next test is meant to reject.
        Dim StyleId As ObjectId = CsMleader.GetMleaderStyleId(GetStyleMleaderPer(TypePer))

        If StyleId.IsValid And Not StyleId.IsErased Then

            EtiJig = New CsAcPercementEtiJig(StyleId, ArrowPoint, AttributeColl, EtiLayerName, ScaleFactor)

            Dim PrRes As PromptResult
            ' Drag is repeated until it returns OK or Cancel, so any other status simply starts
            ' the drag again.
            Do
                PrRes = AcEd.Drag(EtiJig)
                If PrRes.Status = PromptStatus.Cancel Then
                    Cancel = True
                End If
            Loop Until PrRes.Status = PromptStatus.OK Or PrRes.Status = PromptStatus.Cancel

            If Cancel = False Then

                Dim AcTrans As Transaction = AcDb.TransactionManager.StartTransaction

                Try
                    Using AcTrans
                        ' GetEntity hands over the leader built by the jig, which is not yet in
                        ' the database; AppendEntity gives it its id, and AddNewlyCreatedDBObject
                        ' lets the transaction manage it until Commit.
                        Dim AcMleader As MLeader = CType(EtiJig.GetEntity, MLeader)
                        Dim AcBlkTbl As BlockTable = CType(AcTrans.GetObject(AcDb.BlockTableId, OpenMode.ForRead, False), BlockTable)
                        MleaderId = CType(AcTrans.GetObject(AcBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False), BlockTableRecord).AppendEntity(AcMleader)
                        AcTrans.AddNewlyCreatedDBObject(AcMleader, True)
                        AcTrans.Commit()
                    End Using
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show(ex.Message, "SetPerMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            End If

        End If

        Return MleaderId

    End Function

    ''' <summary>
    ''' Overload that first asks for the arrow tip and then follows the same drag, append and return
    ''' sequence as the other SetPerMleader.
    ''' </summary>
    Public Shared Function SetPerMleader(ByVal AttributeColl As MleaderAttributeColl, ByVal TypePer As TypePer, ByVal EtiLayerName As String, ByVal ScaleFactor As Double) As ObjectId

        Dim Cancel As Boolean

        If CsAcAppUtils.AcLicence.IsValidLicence = False Then Return ObjectId.Null

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim ArrowPoint As Point3d
        Dim EtiJig As CsAcPercementEtiJig = Nothing
        Dim MleaderId As ObjectId = ObjectId.Null
        Dim StyleId As ObjectId = CsMleader.GetMleaderStyleId(GetStyleMleaderPer(TypePer))

        If StyleId.IsValid And Not StyleId.IsErased Then

            Dim PrPtOpts As New PromptPointOptions(vbCrLf & "Spécifiez l'emplacement de la pointe de flèche : ") With {.AllowNone = True}
            Dim PrPtRes As PromptPointResult = AcEd.GetPoint(PrPtOpts)

            ' Only Cancel sets the Cancel flag here; only OK stores the picked point in
            ' ArrowPoint.
            Select Case PrPtRes.Status
                Case PromptStatus.Cancel
                    Cancel = True
                Case PromptStatus.OK
                    ArrowPoint = PrPtRes.Value
            End Select

            If Cancel = False Then

                EtiJig = New CsAcPercementEtiJig(StyleId, ArrowPoint, AttributeColl, EtiLayerName, ScaleFactor)

                Dim PrRes As PromptResult
                ' Same drag loop as in the other overload: only OK or Cancel ends it.
                Do
                    PrRes = AcEd.Drag(EtiJig)
                    If PrRes.Status = PromptStatus.Cancel Then
                        Cancel = True
                    End If
                Loop Until PrRes.Status = PromptStatus.OK Or PrRes.Status = PromptStatus.Cancel

                If Cancel = False Then

                    Dim AcTrans As Transaction = AcDb.TransactionManager.StartTransaction

                    Try
                        Using AcTrans
                            Dim AcMleader As MLeader = CType(EtiJig.GetEntity, MLeader)
                            Dim AcBlkTbl As BlockTable = CType(AcTrans.GetObject(AcDb.BlockTableId, OpenMode.ForRead, False), BlockTable)
                            MleaderId = CType(AcTrans.GetObject(AcBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite, False), BlockTableRecord).AppendEntity(AcMleader)
                            AcTrans.AddNewlyCreatedDBObject(AcMleader, True)
                            AcTrans.Commit()
                        End Using
                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        MessageBox.Show(ex.Message, "SetTpeMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If

            End If

        End If

        Return MleaderId

    End Function

    ''' <summary>
    ''' Finds the horizontal label block: first by the registry name among the drawing's blocks,
    ''' then by loading it with GetBlockFile from the percement folder. If both fail, it writes a
    ''' message and returns the unusable id, which CreatePerEtiStyle turns into a style without
    ''' block content.
    ''' </summary>
    Private Shared Function GetPerEti_H() As ObjectId

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim PerPath As String = CsFileFolder.GetPercementPath
        Dim EtiName As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_H", "SSPERHETI.dwg", False)
        Dim BlockId As ObjectId = CsBlocks.GetBlockId(EtiName)

        If Not (BlockId.IsValid And Not BlockId.IsErased) Then
            BlockId = CsBlocks.GetBlockFile(PerPath, EtiName)
            If Not (BlockId.IsValid And Not BlockId.IsErased) Then
                AcEd.WriteMessage(vbCrLf & "*Error* " & EtiName & "not Found")
            End If
        End If

        Return BlockId

    End Function

    ''' <summary>
    ''' Vertical counterpart of GetPerEti_H, driven by the EtiName_V setting with SSPERVETI.dwg as
    ''' its default.
    ''' </summary>
    Private Shared Function GetPerEti_V() As ObjectId

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim PerPath As String = CsFileFolder.GetPercementPath
        Dim EtiName As String = CsRegistre.GetRegSZ(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiName_V", "SSPERVETI.dwg", False)
        Dim BlockId As ObjectId = CsBlocks.GetBlockId(EtiName)

        If Not (BlockId.IsValid And Not BlockId.IsErased) Then
            BlockId = CsBlocks.GetBlockFile(PerPath, EtiName)
            If Not (BlockId.IsValid And Not BlockId.IsErased) Then
                AcEd.WriteMessage(vbCrLf & "*Error* " & EtiName & "not Found")
            End If
        End If

        Return BlockId

    End Function

    ''' <summary>
    ''' Builds a leader style in memory from the registry settings and registers it under SSPERV or
    ''' SSPERH through CsMleader.CreateMLeaderStyle, whose result becomes the return value. Each
    ''' size value is rounded to 2 decimals; for example, an EtiArrowSize of 40.456 becomes 40.46.
    ''' </summary>
    Public Shared Function CreatePerEtiStyle(ByVal Style As TypePer) As Boolean

        Dim Result As Boolean
        Dim BlockId As ObjectId
        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim AcMleaderStyle As New MLeaderStyle

        Try

            With AcMleaderStyle

                .LeaderLineType = LeaderType.StraightLeader
                .LeaderLineWeight = LineWeight.ByLayer
                ' ACI 256 is ByLayer, so the leader line follows the layer colour.
                .LeaderLineColor = AcColor.FromColorIndex(ColorMethod.ByAci, 256)
                .ArrowSize = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiArrowSize", 40, False), 2)

                Select Case Style
                    Case TypePer.Vertical
                        BlockId = GetPerEti_V()
                    Case TypePer.Horizontal
                        BlockId = GetPerEti_H()
                End Select

                ' When no block was found, the style is still created, but with NoneContent
                ' instead of block content.
                If BlockId.IsValid And Not BlockId.IsErased Then
                    .ContentType = ContentType.BlockContent
                    .BlockId = BlockId
                    ' ACI 0 is ByBlock for the block content colour.
                    .BlockColor = AcColor.FromColorIndex(ColorMethod.ByAci, 0)
                    .BlockRotation = 0
                    .BlockScale = New Scale3d(1.0)
                    .BlockConnectionType = BlockConnectionType.ConnectExtents
                Else
                    .ContentType = ContentType.NoneContent
                End If

                .Annotative = AnnotativeStates.True
                .BreakSize = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiBreakSize", 20, False), 2)
                .DefaultMText = New MText
                .EnableDogleg = True
                .DoglegLength = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiDoglegLength", 50, False), 2)
                .EnableLanding = False
                .LandingGap = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiLandingGap", 10, False), 2)
                .EnableBlockRotation = False
                .EnableBlockScale = True
                .EnableFrameText = False
                .FirstSegmentAngleConstraint = AngleConstraint.None
                ' A limit of 2 points gives each leader a single straight segment from the arrow
                ' tip to the content.
                .MaxLeaderSegmentsPoints = 2
                .Scale = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiScale", 1, False), 2)
                .SecondSegmentAngleConstraint = AngleConstraint.None
                .TextAlignmentType = TextAlignmentType.CenterAlignment
                .TextAngleType = TextAngleType.HorizontalAngle
                .TextAttachmentType = TextAttachmentType.AttachmentBottomOfTop
                .TextColor = AcColor.FromColorIndex(ColorMethod.ByAci, 256)
                .TextHeight = Math.Round(CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, "SSPERCEMENT", "EtiTextHeight", 50, False), 2)

                ' Only Vertical and Horizontal reach CreateMLeaderStyle here; a Return inside the
                ' With block leaves the function at once.
                Select Case Style
                    Case TypePer.Vertical
                        Return CsMleader.CreateMLeaderStyle("SSPERV", AcMleaderStyle)
                    Case TypePer.Horizontal
                        Return CsMleader.CreateMLeaderStyle("SSPERH", AcMleaderStyle)
                End Select

                Result = True

            End With

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            AcEd.WriteMessage(vbCrLf & "CreatePerEtiStyle *Error*")
        End Try

        Return Result

    End Function

    ''' <summary>
    ''' Maps a percement's infos to the label attribute tags: Genre goes to CVS, GenreDimension goes
    ''' to GENRE, and REFERENCE gets the prefix, value and text joined by single spaces. Trim
    ''' removes only the outer spaces; for example, an empty prefix, a value of 120 and an empty
    ''' text give "120", while an empty middle part still leaves two spaces inside.
    ''' </summary>
    Public Shared Function GetEtiAttrColl(ByVal InfosItem As PerInfosItem) As MleaderAttributeColl

        Dim AttItem As MleaderAttributeItem
        Dim AttColl As New MleaderAttributeColl

        Try

            AttItem = New MleaderAttributeItem With {.Tag = "CVS", .Text = InfosItem.Genre}
            AttColl.Add(AttItem)

            AttItem = New MleaderAttributeItem With {.Tag = "GENRE", .Text = InfosItem.GenreDimension}
            AttColl.Add(AttItem)

            AttItem = New MleaderAttributeItem With {.Tag = "REFERENCE", .Text = (InfosItem.PrefixRefSol & " " & InfosItem.RefSolValue.ToString() & " " & InfosItem.RefSolTexte).Trim()}
            AttColl.Add(AttItem)

            AttColl.Add(AttItem)

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetEtiAttrColl Error" & vbCrLf & ex.Message, "GetEtiAttrColl", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Return AttColl

    End Function

    ''' <summary>
    ''' Rewrites the attributes of an existing label from fresh infos and stores the percement
    ''' handle in the label's SS_IDS_XRECORD list. It returns False for an invalid id, Nothing infos
    ''' or an AutoCAD exception. An empty attribute collection writes nothing but still returns
    ''' True.
    ''' </summary>
    Public Shared Function SetPerAttributEti(ByVal ObjId As ObjectId, ByVal InfosItem As PerInfosItem) As Boolean

        Dim AcEd As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Result As Boolean

        Try

            If ObjId.IsValid And InfosItem IsNot Nothing Then

                ' GetEtiAttrColl catches its own AutoCAD errors and always returns a collection,
                ' so the Count test below is what stops an empty one.
                Dim AttColl As MleaderAttributeColl = GetEtiAttrColl(InfosItem)

                If AttColl IsNot Nothing AndAlso AttColl.Count > 0 Then

                    Dim MleaderAtt As New CsMleaderAttribute
                    MleaderAtt.SetMleaderAttribute(ObjId, AttColl)

                    Dim IdsList As New ArrayList
                    IdsList.Add(InfosItem.HandlePer)
                    CsXrecord.SetXrdIds("SS_IDS_XRECORD", ObjId, IdsList)

                End If

            Else
                Return False
            End If

            Result = True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetPerAttributEti Error" & vbCrLf & ex.Message, "SetPerAttributEti", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Result = False
        End Try

        Return Result

    End Function

#End Region

End Class
