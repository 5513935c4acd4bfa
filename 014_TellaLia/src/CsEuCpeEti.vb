' Places and maintains cut-piece labels in AutoCAD: each label is a multileader in model space
' whose TRONC, LONG and DIAM attributes come from a point of a selected block reference, and each
' block keeps a record of its labels in an Xrecord named "SS_CPI_XRECORD". The command picks a
' side through CsPts, InsertCpeEti builds the attributes, SetCpeMleader lets the user drag the
' leader with a jig and adds it to the drawing, and SetCoupeInfos records it on the block.
' MajCpeEti later reads those records back, refreshes every recorded label from the block's
' current point data and moves its arrow. CsAppEuPe.MleaderObjId holds the id of the last leader
' created and is shared with the rest of the program.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports SSAcTools.CsAcAppTools
Imports MelviBex
Imports MelviBex.CsRegistre
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application

Public Class CsEuCpeEti
#Region "Déclaration"
    ''' <summary>
    ''' Block reference of the piece being labelled, set by InsertCpeEti from the CsPts selection
    ''' and used to read and rewrite that block's information.
    ''' </summary>
    Dim m_Block As BlockReference
#End Region

    ''' <summary>
    ''' Entry command; with an invalid licence it does nothing and shows no message.
    ''' </summary>
    <CommandMethod("SSCOUPEETI")>
    Public Sub CmdInsertCpeEti()

        If CsAppEuPe.AcLicence.IsValidLicence Then

            Dim iPts As New CsPts("" & vbCrLf & "Sélectionnez le côté de la pièce coupée : ")
            ' The cut-label flag is set before the point is requested, so the selection already
            ' runs in cut-label mode.
            iPts.IsEtiCoupe = True
            ' AsPts and AsInformations are tested only after this pick. Both failures show the
            ' same warning, so the user cannot tell which of the two tests failed.
            Dim iPtsPoint As Point3d = iPts.GetPtsPoint
            If iPts.AsPts Then
                If iPts.AsInformations Then
                    InsertCpeEti(iPts, iPtsPoint)
                Else
                    MessageBox.Show("Cet Objet n'est pas une pièce à couper !.", "Sélectionnez une pièce", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                MessageBox.Show("Cet Objet n'est pas une pièce à couper !.", "Sélectionnez une pièce", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The order matters here: the leader is created first, and the block's information, its
    ''' Xrecord and the label's own record are written only once a leader really exists. When the
    ''' user cancels the jig, SetCpeMleader returns a null id, nothing on the block changes and
    ''' CsAppEuPe.MleaderObjId is left null.
    ''' </summary>
    Public Sub InsertCpeEti(ByVal Pts As CsPts, ByVal PtsPoint As Point3d)
        ' The scale factor is read outside the Try, so any exception it raises is not caught by
        ' this method's handler.
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor
        Try

            Me.m_Block = Pts.Block
            Dim mAttColl As MleaderAttributeColl = GetCpeEtiAttrColl(Pts)
            ' Information is read before the leader exists but is written back only when the
            ' leader was added, so a cancelled jig leaves the block's object type untouched.
            Dim mInfo As InformationItem = CsSymInformations.GetInformations(m_Block.ObjectId)

            CsAppEuPe.MleaderObjId = SetCpeMleader(PtsPoint, mAttColl, CadNormEU.LayerNameEti, ScaleFactor)

            ' This test fails for the null id returned on cancel or failure, and that is what
            ' keeps a half-finished label from being recorded.
            If CsAppEuPe.MleaderObjId.IsValid And Not CsAppEuPe.MleaderObjId.IsErased Then
                ' -- Détail de la pièce
                mInfo.ObjectType = "SSPCEUPE"
                ' Marks the selected block as a cut piece ("SSPCEUPE") in its information record.
                CsSymInformations.SetInformations(m_Block.ObjectId, mInfo)
                ' -- Description de l'objet sélectionné(Etiquette) 
                SetCoupeInfos(CsAppEuPe.MleaderObjId, Pts)
                ' -- Création des Information Xrecord
                Dim iEtiInfos As New CsEtiInformations
                ' The label's record links it both ways by storing the numeric handle values of
                ' the leader and of the block. It is then attached to the leader itself through
                ' SetAt.
                With iEtiInfos
                    .EtiType = SSEtiType.ETI_PCECOUPE
                    .HandleEti = CsAppEuPe.MleaderObjId.Handle.Value

                    .HandleObject = Pts.BlockId.Handle.Value
                    .SetAt(CsAppEuPe.MleaderObjId)
                End With

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Une Erreur c'est produite lors de l'insertion d'une étiquette !." & vbCrLf & ex.Message,
            "SSCOUPEETI", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub

    ''' <summary>
    ''' Drags a new multileader from a known arrow point and returns its id, or a null ObjectId when
    ''' the licence is invalid, the style cannot be had, the user cancels or the append fails. The
    ''' "SSPRTPE" leader style is created on demand the first time. The text scale is read from the
    ''' current-user registry ("SSPRFPE", "EchelleEti"), and when no value is there the default
    ''' passed in is 2.
    ''' </summary>
    Shared Function SetCpeMleader(ByVal ArrowPoint As Point3d,
                                       ByVal AttributeColl As MleaderAttributeColl,
                                       ByVal EtiLayerName As String,
                                       ByVal ScaleFactor As Double) As ObjectId

        ' Exit Function returns the default ObjectId, which is the same null id callers test with
        ' IsValid.
        If CsAppEuPe.AcLicence.IsValidLicence = False Then Exit Function

        ' Get the current document and database
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acEditor As Editor = acDoc.Editor

        ' Starts True so that, when the style already exists, the creation step is skipped and the
        ' code goes on.
        Dim IsStyleCreated As Boolean = True
        Dim IsUserStop As Boolean
        Dim PrTpeJig As CsEuTpeEtiJig = Nothing
        Dim MLdrId As ObjectId = ObjectId.Null

        'Vérification Mleader style
        If CsMleader.ExistMleaderStyle("SSPRTPE") = False Then
            IsStyleCreated = CsEuTpeEti.CreateEuEtiStyle()
        End If

        If IsStyleCreated Then

            Dim MleaderStyleId As ObjectId = CsMleader.GetMleaderStyleId("SSPRTPE")

            If MleaderStyleId.IsValid And Not MleaderStyleId.IsErased Then

                Dim PromptRes As PromptResult

                Dim mTextScale As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER, _
                                                                  "SSPRFPE", "EchelleEti", 2, False)
                PrTpeJig = New CsEuTpeEtiJig(MleaderStyleId, ArrowPoint, AttributeColl, ScaleFactor, mTextScale, 1, EtiLayerName)
                ' Drag is repeated for every status other than OK and Cancel, for example a
                ' keyword or empty input, so the user stays in the jig until they either place or
                ' abandon the label.
                Do

                    PromptRes = acEditor.Drag(PrTpeJig)

                    Select Case PromptRes.Status
                        Case PromptStatus.Cancel
                            IsUserStop = True
                        Case PromptStatus.OK
                    End Select

                Loop Until PromptRes.Status = PromptStatus.OK Or PromptRes.Status = PromptStatus.Cancel
                'Fin du Jig

                If Not IsUserStop Then
                    ' The jig's entity is not yet in the database. It must be appended to model
                    ' space and registered with AddNewlyCreatedDBObject in the same transaction
                    ' before Commit, or the leader is discarded when the transaction is disposed.
                    Dim acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                    Try
                        Using acTrans

                            Dim MLeader As MLeader = CType(PrTpeJig.GetEntity, MLeader)

                            ' Ouvrir la table Block pour lecture
                            Dim acBlkTbl As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                            ' Ouvrir lespace-objet Model
                            Dim acBlkTblRec As BlockTableRecord = CType(acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)

                            MLdrId = acBlkTblRec.AppendEntity(MLeader)
                            acTrans.AddNewlyCreatedDBObject(MLeader, True)

                            ' Without this Commit, disposing the transaction at End Using rolls
                            ' back the append, yet MLdrId would still hold an id.
                            acTrans.Commit()
                            'Fin du Commit Transaction

                        End Using

                    Catch ex As Autodesk.AutoCAD.Runtime.Exception
                        ' On failure MLdrId stays null unless the append itself had already
                        ' succeeded.
                        MessageBox.Show(ex.Message, "SetCpeMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                End If

            End If

        End If

        Return MLdrId

    End Function

    ''' <summary>
    ''' Same as the other overload, but it first asks the user for the arrow point. AllowNone lets
    ''' the user press Enter. That gives a None status, which is neither Cancel nor OK, so
    ''' ArrowPoint stays at the origin (0,0,0) and the jig starts from there.
    ''' </summary>
    Shared Function SetCpeMleader(ByVal AttributeColl As MleaderAttributeColl,
                                       ByVal EtiLayerName As String,
                                       ByVal ScaleFactor As Double) As ObjectId

        If CsAppEuPe.AcLicence.IsValidLicence = False Then Exit Function

        ' Get the current document and database
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acEditor As Editor = acDoc.Editor

        Dim IsStyleCreated As Boolean = True
        Dim IsUserStop As Boolean
        ' Origin default, used when the point prompt returns anything but OK.
        Dim ArrowPoint As Point3d = New Point3d
        Dim PrTpeJig As CsEuTpeEtiJig = Nothing
        Dim MLdrId As ObjectId = ObjectId.Null

        'Vérification Mleader style
        If CsMleader.ExistMleaderStyle("SSPRTPE") = False Then
            IsStyleCreated = CsEuTpeEti.CreateEuEtiStyle()
        End If

        If IsStyleCreated Then

            Dim MleaderStyleId As ObjectId = CsMleader.GetMleaderStyleId("SSPRTPE")

            If MleaderStyleId.IsValid And Not MleaderStyleId.IsErased Then

                Dim Ppo As PromptPointOptions
                Dim Ppr As PromptPointResult
                Dim PSt As PromptStatus

                Ppo = New PromptPointOptions(vbCrLf & "Spécifiez l'emplacement de la pointe de flèche : ") With {.AllowNone = True}
                Ppr = acEditor.GetPoint(Ppo)
                PSt = Ppr.Status

                Select Case PSt
                    Case PromptStatus.Cancel
                        IsUserStop = True
                    Case PromptStatus.OK
                        ArrowPoint = Ppr.Value
                End Select

                ' Only Cancel at the point prompt stops the method. Every other status goes on to
                ' the jig.
                If Not IsUserStop Then

                    Dim PromptRes As PromptResult

                    Dim mTextScale As Double = CsRegistre.GetRegDouble(RegRootKey.HKEY_CURRENT_USER,
                                                                       "SSPRFPE", "EchelleEti", 2, False)
                    PrTpeJig = New CsEuTpeEtiJig(MleaderStyleId, ArrowPoint, AttributeColl, ScaleFactor, mTextScale, 1, EtiLayerName)
                    Do

                        PromptRes = acEditor.Drag(PrTpeJig)

                        Select Case PromptRes.Status
                            Case PromptStatus.Cancel
                                IsUserStop = True
                            Case PromptStatus.OK
                        End Select

                    Loop Until PromptRes.Status = PromptStatus.OK Or PromptRes.Status = PromptStatus.Cancel
                    'Fin du Jig

                    If Not IsUserStop Then
                        Dim acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
                        Try
                            Using acTrans

                                Dim MLeader As MLeader = CType(PrTpeJig.GetEntity, MLeader)

                                ' Ouvrir la table Block pour lecture
                                Dim acBlkTbl As BlockTable = acTrans.GetObject(acCurDb.BlockTableId, OpenMode.ForRead)

                                ' Ouvrir lespace-objet Model
                                Dim acBlkTblRec As BlockTableRecord = CType(acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite), BlockTableRecord)

                                MLdrId = acBlkTblRec.AppendEntity(MLeader)
                                acTrans.AddNewlyCreatedDBObject(MLeader, True)

                                acTrans.Commit()
                                'Fin du Commit Transaction

                            End Using

                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            MessageBox.Show(ex.Message, "PrTpeMleader Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try
                    End If

                End If

            End If

        End If

        Return MLdrId

    End Function

    ''' <summary>
    ''' Builds the three label attributes from a live CsPts selection. LONG shows KcValue divided by
    ''' ten times the block's UnitFactor, rounded to one decimal. For example, KcValue 2500 with
    ''' UnitFactor 2 gives 125 and the text "K=125.0". If an AutoCAD exception occurs, the
    ''' collection is returned with only the items added before it.
    ''' </summary>
    Shared Function GetCpeEtiAttrColl(ByVal Pts As CsPts) As MleaderAttributeColl

        Dim iMAttrColl As New MleaderAttributeColl
        Dim iMAttr As New MleaderAttributeItem

        Try

            '----Tronc Attribute
            With iMAttr
                .Tag = "TRONC"
                .Text = Pts.Klabel
            End With

            iMAttrColl.Add(iMAttr)
            '----Long Attribute
            iMAttr = New MleaderAttributeItem

            ' Math.Round uses banker's rounding by default, so a value such as 12.25 becomes 12.2,
            ' not 12.3.
            Dim _KValue As Double = Math.Round(Pts.KcValue / (10 * Pts.Block.UnitFactor), 1)

            With iMAttr
                .Tag = "LONG"
                .Text = String.Format("K={0:0.0}", _KValue)
            End With

            iMAttrColl.Add(iMAttr)
            '----Diamètre Attribute
            iMAttr = New MleaderAttributeItem
            With iMAttr
                .Tag = "DIAM"
                .Text = Pts.Diamètre.ToString
            End With

            iMAttrColl.Add(iMAttr)

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetCpeEtiAttrColl Error" + vbCrLf + ex.Message,
            "GetCpeEtiAttrColl", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

        Return iMAttrColl

    End Function

    ''' <summary>
    ''' Same three attributes built from a stored record. LONG here divides only by 10, because
    ''' MajCpeEti has already divided KcValue by UnitFactor before calling this. Following the
    ''' example above, the stored 1250 gives the same "K=125.0".
    ''' </summary>
    Shared Function GetCpeEtiAttrColl(ByVal Item As CoupeInfosItem) As MleaderAttributeColl

        Dim iMAttrColl As New MleaderAttributeColl
        Dim iMAttr As New MleaderAttributeItem

        Try

            '----Tronc Attribute
            With iMAttr
                .Tag = "TRONC"
                .Text = Item.KLabel
            End With

            iMAttrColl.Add(iMAttr)
            '----Long Attribute
            iMAttr = New MleaderAttributeItem
            With iMAttr
                .Tag = "LONG"
                .Text = String.Format("K={0:0.0}", Math.Round(Item.KcValue / 10, 1))
            End With

            iMAttrColl.Add(iMAttr)
            '----Diamètre Attribute
            iMAttr = New MleaderAttributeItem
            With iMAttr
                .Tag = "DIAM"
                .Text = Item.Diamètre.ToString
            End With

            iMAttrColl.Add(iMAttr)

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetCpeEtiAttrColl Error" + vbCrLf + ex.Message,
            "GetCpeEtiAttrColl", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

        Return iMAttrColl

    End Function

    ''' <summary>
    ''' Writes the attributes from a live selection onto an existing leader. It returns False for an
    ''' invalid id, a missing selection or a caught AutoCAD exception. It returns True even when the
    ''' collection came back empty and nothing was written.
    ''' </summary>
    Shared Function SetCpeAttributEti(ByVal ObjId As ObjectId, ByVal Pts As CsPts) As Boolean

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        Try

            If ObjId.IsValid And Pts IsNot Nothing Then
                Dim iMladerAttr As MleaderAttributeColl = GetCpeEtiAttrColl(Pts)
                If iMladerAttr IsNot Nothing AndAlso iMladerAttr.Count > 0 Then
                    Dim iEtiAttr As New CsMleaderAttribute
                    iEtiAttr.SetMleaderAttribute(ObjId, iMladerAttr)
                End If
            Else
                Return False
            End If

            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetTpeAttributEti Error" + vbCrLf + ex.Message,
            "SetTpeAttributEti", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Record-based twin of the method above, called by MajCpeEti. Its return values follow the
    ''' same rules.
    ''' </summary>
    Shared Function SetCpeAttributEti(ByVal ObjId As ObjectId, ByVal Item As CoupeInfosItem) As Boolean

        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        Try

            If ObjId.IsValid And Item IsNot Nothing Then
                Dim iMladerAttr As MleaderAttributeColl = GetCpeEtiAttrColl(Item)
                If iMladerAttr IsNot Nothing AndAlso iMladerAttr.Count > 0 Then
                    Dim iEtiAttr As New CsMleaderAttribute
                    iEtiAttr.SetMleaderAttribute(ObjId, iMladerAttr)
                End If
            Else
                Return False
            End If

            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetTpeAttributEti Error" + vbCrLf + ex.Message,
            "SetTpeAttributEti", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Refreshes the labels of each given block that has a "SS_CPI_XRECORD" dictionary. Every
    ''' stored item is matched by KLabel to the block's current points. A match gets the current
    ''' diameter and the unit-normalized KcValue, its leader text is rewritten and its arrow is
    ''' moved to the point's UCS position. Items with no matching point are kept as they were. The
    ''' whole collection is then written back.
    ''' </summary>
    Shared Sub MajCpeEti(ByVal BlkObjectIds As ObjectIdCollection)

        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
            Dim BlkObjectId As ObjectId


            Try

                For Each BlkObjectId In BlkObjectIds

                    ' AndAlso binds more loosely than And, so GetObject is reached only for ids
                    ' that are both valid and not erased. Anything that is not a block reference
                    ' is skipped.
                    If BlkObjectId.IsValid And Not BlkObjectId.IsErased AndAlso
                       TypeOf acTrans.GetObject(BlkObjectId, OpenMode.ForRead) Is BlockReference Then

                        If CsXrecord.AsDictionary("SS_CPI_XRECORD", BlkObjectId) Then
                            Dim iSymInfoColl As CoupeInfosColl = GetCoupeInfos(BlkObjectId)

                            If iSymInfoColl IsNot Nothing AndAlso iSymInfoColl.Count > 0 Then

                                ' -- Collecte des informations des étiquettes
                                Dim iPts As New CsPts(BlkObjectId, "")
                                For Each iItem As CoupeInfosItem In iSymInfoColl
                                    Dim iItemPts As PtsItem = iPts.PtsColl.GetAtItem(iItem.KLabel)

                                    If iItemPts IsNot Nothing Then
                                        With iItem
                                            ' For records whose label was erased, GetXrdCoupeInfos
                                            ' has already replaced the handle with 0.
                                            Dim iEtiObjectId As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(iItem.HandleEti)
                                            .Diamètre = iItemPts.Diamètre
                                            ' The stored KcValue becomes unit-normalized after a
                                            ' refresh, whereas SetCoupeInfos stores the raw value
                                            ' from the selection.
                                            .KcValue = (iItemPts.KcValue / iPts.Block.UnitFactor)

                                            ' The stored record is still updated when its leader
                                            ' no longer exists. Only the leader text and arrow are
                                            ' skipped.
                                            If iEtiObjectId.IsValid And Not iEtiObjectId.IsErased Then
                                                SetCpeAttributEti(iEtiObjectId, iItem)
                                                'Déplace la flèche de l'étiquette a la position du point
                                                SetMleaderArrowPos(iEtiObjectId, iItemPts.UcsPosition)
                                            End If
                                        End With
                                    End If
                                Next
                                'Mise à jour du Xrecord
                                SetXrdCoupeInfos(BlkObjectId, iSymInfoColl)
                            End If
                        End If
                    End If
                Next
                ' The helpers called in the loop open and commit their own transactions, so an
                ' exception here aborts only this outer transaction.
                acTrans.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                acTrans.Abort()
                MessageBox.Show("Erreur lors de la mise à jour des Informations !." & vbCrLf & ex.Message,
                                "MajEtiCoupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Using

    End Sub

    Shared Sub SetMleaderArrowPos(ByVal ObjId As ObjectId, ByVal ArrowPosition As Point3d)

        ' Get the current document and database
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        ' Start a transaction

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction
            Try
                If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                    Dim mEnt As Entity = acTrans.GetObject(ObjId, OpenMode.ForWrite)
                    If TypeOf mEnt Is Autodesk.AutoCAD.DatabaseServices.MLeader Then
                        CType(mEnt, MLeader).SetFirstVertex(0, ArrowPosition)
                    End If
                End If
                acTrans.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("SSGETLEADER Error" + vbCrLf + ex.Message,
                "SSGETLEADER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                acTrans.Abort()

            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Erases the entity whose handle value is given, when that handle still resolves to a live
    ''' object. Callers use it to remove a label before it is replaced.
    ''' </summary>
    Shared Sub DelEtiCoupe(ByVal Handle As Long)

        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()

            Try
                Dim EtiObjectId As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(Handle)
                If EtiObjectId.IsValid And Not EtiObjectId.IsErased Then

                    Dim Ent As Entity = acTrans.GetObject(EtiObjectId, OpenMode.ForWrite)
                    Ent.Erase()

                End If

                acTrans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                acTrans.Abort()
                MessageBox.Show("Erreur lors de la suppression d'une Etiquette !." & vbCrLf & ex.Message,
                                "DelEtiCoupe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Records a new label on its block, keeping at most one label per KLabel. If the block's
    ''' Xrecord already has an item for the label, the previous leader is erased (when its handle is
    ''' not 0) and the item is pointed at the new leader. Otherwise a new item is added with the
    ''' selection's raw values. An invalid or erased block yields an empty collection and writes
    ''' nothing.
    ''' </summary>
    Shared Function SetCoupeInfos(ByVal EtiObjectId As ObjectId, ByVal Pts As CsPts) As CoupeInfosColl

        Dim iSymInfosColl As CoupeInfosColl = New CoupeInfosColl
        Dim iNum As Int16
        Dim BlkObjectId As ObjectId = Pts.Block.ObjectId

        If BlkObjectId.IsValid And Not BlkObjectId.IsErased Then
            iNum = Pts.PtsColl.Count

            'Lecture de la collection Xrecord
            iSymInfosColl = GetXrdCoupeInfos(BlkObjectId)
            Dim iSymInfosItem As CoupeInfosItem

            ' Placing a second label on the same point therefore replaces the first one instead of
            ' adding a duplicate.
            If iSymInfosColl.Contains(Pts.Klabel) Then
                '-Edition d'un Coupe info existant
                iSymInfosItem = iSymInfosColl.GetAtItem(Pts.Klabel)
                ' A handle of 0 means no live leader, because GetXrdCoupeInfos resets stale
                ' handles to 0.
                If iSymInfosItem.HandleEti <> 0 Then
                    DelEtiCoupe(iSymInfosItem.HandleEti)
                End If
                iSymInfosItem = iSymInfosColl.SetAtEtiObjectId(Pts, EtiObjectId)
            Else
                iSymInfosItem = New CoupeInfosItem
                With iSymInfosItem
                    .HandleEti = EtiObjectId.Handle.Value
                    .KLabel = Pts.Klabel
                    .KValue = Pts.Kvalue
                    .KcValue = Pts.KcValue
                    .Diamètre = Pts.Diamètre
                    iSymInfosColl.Add(iSymInfosItem)
                End With

            End If
            '-- Inscription ou mise à jour de la collection Xrecord
            SetXrdCoupeInfos(BlkObjectId, iSymInfosColl)
        End If

        Return iSymInfosColl

    End Function

    ''' <summary>
    ''' Writes the collection as a flat list of ten slots per item. Slots 0 to 4 hold HandleEti,
    ''' KLabel, KValue, KcValue and Diamètre, and slots 5 to 9 stay empty strings. For example, two
    ''' items give 20 entries, with the second item at indexes 10 to 14. A Nothing collection writes
    ''' nothing.
    ''' </summary>
    Shared Sub SetXrdCoupeInfos(ByVal BlkObjectId As ObjectId, ByVal iColl As CoupeInfosColl)

        Try

            If iColl IsNot Nothing Then

                Dim iCount As Integer = iColl.Count

                Dim mArray As ArrayList = New ArrayList

                ' The list is pre-filled so the indexed assignments below have slots to write
                ' into.
                For i = 0 To (iCount * 10 - 1)
                    mArray.Add(String.Empty)
                Next

                For i = 0 To iCount - 1
                    Dim j As Integer = i * 10
                    Dim _Item As CoupeInfosItem = iColl.Item(i)

                    mArray(j + 0) = _Item.HandleEti
                    mArray(j + 1) = _Item.KLabel
                    mArray(j + 2) = _Item.KValue
                    mArray(j + 3) = _Item.KcValue
                    mArray(j + 4) = _Item.Diamètre

                Next

                '-- On efface le Xrecord
                CsXrecord.ClearXrecord("SS_CPI_XRECORD", BlkObjectId)
                CsXrecord.SetXrecord("SS_CPI_XRECORD", BlkObjectId, mArray)

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'inscription des Informations !." & vbCrLf & ex.Message,
                            "SetXrdCoupeInfos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Guard wrapper that returns an empty collection for an invalid or erased id instead of
    ''' reading.
    ''' </summary>
    Shared Function GetCoupeInfos(ByVal BlkObjectId As ObjectId) As CoupeInfosColl

        Dim oSymInfosColl As CoupeInfosColl = New CoupeInfosColl

        If BlkObjectId.IsValid And Not BlkObjectId.IsErased Then

            oSymInfosColl = GetXrdCoupeInfos(BlkObjectId)

        End If

        Return oSymInfosColl

    End Function

    ''' <summary>
    ''' Reverses SetXrdCoupeInfos: every ten values become one item, read from offsets 0 to 4 of its
    ''' block. For example, 30 values give items starting at 0, 10 and 20. Only block references are
    ''' read. Any other entity, or a missing record, yields an empty collection.
    ''' </summary>
    Shared Function GetXrdCoupeInfos(ByVal BlkObjectId As ObjectId) As CoupeInfosColl

        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim acEditor As Editor = acDoc.Editor

        Dim oSymInfosColl As CoupeInfosColl = New CoupeInfosColl

        Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction

            Try

                If BlkObjectId.IsValid And Not BlkObjectId.IsErased Then

                    Dim mEnt As Entity = _
                    acTrans.GetObject(BlkObjectId, OpenMode.ForRead)

                    If TypeOf mEnt Is BlockReference Then
                        Dim mBlkRef As BlockReference = CType(mEnt, BlockReference)

                        Dim mRecordValues As ArrayList = New ArrayList

                        '-Lecture du Xrecord d'un bloc inséré
                        mRecordValues = CsXrecord.GetXrecord("SS_CPI_XRECORD", BlkObjectId)
                        If mRecordValues.Count > 0 Then
                            ' The writer always stores a multiple of ten values, so Count / 10 is
                            ' a whole number here.
                            For i As Integer = 0 To CInt(mRecordValues.Count / 10) - 1
                                Dim iItem As New CoupeInfosItem
                                Dim j As Integer = i * 10

                                With iItem
                                    .HandleEti = mRecordValues.Item(j + 0)
                                    .KLabel = mRecordValues.Item(j + 1).ToString
                                    .KValue = mRecordValues.Item(j + 2)
                                    .KcValue = mRecordValues.Item(j + 3)
                                    .Diamètre = mRecordValues.Item(j + 4)

                                    Dim iEtiObjectId As ObjectId = LorbeNia.CsObjectId.HandleToObjectId(.HandleEti)

                                    ' Stale handles become 0 so that later code neither erases nor
                                    ' updates a leader that is gone.
                                    If Not iEtiObjectId.IsValid Or iEtiObjectId.IsErased Then .HandleEti = 0

                                End With

                                oSymInfosColl.Add(iItem)
                            Next
                        End If

                    End If

                End If
                acTrans.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de la collecte des Informations !." & vbCrLf & ex.Message,
                                "GetXrdInformations", MessageBoxButtons.OK, MessageBoxIcon.Error)
                acTrans.Abort()
            End Try
        End Using

        Return oSymInfosColl

    End Function

    ''' <summary>
    ''' Removes the block's whole cut-label record.
    ''' </summary>
    Shared Sub ClearXrdCoupeInfos(ByVal ObjectId As ObjectId)

        CsXrecord.ClearXrecord("SS_CPI_XRECORD", ObjectId)

    End Sub

End Class
