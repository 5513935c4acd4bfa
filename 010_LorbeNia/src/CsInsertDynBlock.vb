' Inserts a block reference into model space through an interactive drag, optionally followed by a
' rotation step and a mirror step, and then gives it attribute references and fills its dynamic
' properties and attribute texts. InsertDynBlock opens one transaction and has GetJigBlock build
' and append the reference, importing the definition from a drawing file through GetExtDynBlock
' when the current drawing lacks it. It then loops on Editor.Drag, using jig.InsProcess as a state
' machine that goes Insert, Rotate, Mirror, Ended, and finishes with SetAttributes. The public
' SetBlockDyn helpers each open their own transaction on the working database. Option Compare Text
' makes every string comparison with = or <> case-insensitive, including the keyword, property
' names and attribute tags.
Option Compare Text

Imports MelviBex
Imports SSAcAppInterop.SSAcAppInteropPublic

Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Public Class CsInsertDynBlock

    ''' <summary>
    ''' Everything, including the new reference, its temporary mirror clone and its attributes,
    ''' lives in one transaction that is committed only after the drag loop ends. If any exception
    ''' reaches the Catch, the transaction is disposed without a commit, which rolls all of it back.
    ''' </summary>
    Public Shared Function InsertDynBlock(ByVal InsertOptions As CsInsertOptions) As BlockReference

        Dim blk As BlockReference = Nothing
        Dim mirrorEnt As BlockReference = Nothing
        Dim startPosition As Point3d
        Dim startRotation As Double
        ' Ends the drag loop. It is set on reaching Ended and in every Cancel branch except a
        ' Rotate cancel that moves on to the mirror step; a keyword never sets it.
        Dim flagSortie As Boolean

        'Objects Init
        If InsertOptions IsNot Nothing Then

            Dim DwgName As String = InsertOptions.DwgName
            Dim BlockName As String = InsertOptions.BlockName
            Dim InsertMessage As String = InsertOptions.InsertMessage
            Dim nStartPosition As Point3d = InsertOptions.StartPosition
            Dim nPointBase As Point3d = InsertOptions.PointBase
            Dim ScaleFactor As Double = InsertOptions.ScaleFactor
            Dim Rotation As Double = InsertOptions.Rotation
            Dim LayerName As String = InsertOptions.LayerName
            Dim LayerIndexColor As Short = InsertOptions.LayerIndexColor
            Dim Rotate As Boolean = InsertOptions.Rotate
            Dim Mirror As Boolean = InsertOptions.Mirror
            Dim Explode As Boolean = InsertOptions.Explode
            ' When True, GetNewPosition drops the final insertion point to Z = 0 after the drag.
            Dim EnabledPosZ As Boolean = InsertOptions.EnabledPosZ

            Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            ' This transaction spans the whole interactive session, so nothing the user drags is
            ' kept until the single commit at the end.
            Dim trans As Transaction = db.TransactionManager.StartTransaction

            Try

                Dim bt As BlockTable = trans.GetObject(db.BlockTableId, OpenMode.ForWrite, True, True)
                ' The reference always goes into model space, whatever space is current. The last
                ' two arguments also open erased objects and objects on locked layers.
                Dim btr As BlockTableRecord = trans.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True, True)

                ' The reference is already appended to the database at StartPosition before the
                ' first drag. If it is Nothing, the loop is skipped and the empty transaction is
                ' still committed.
                blk = GetJigBlock(trans, bt, btr, InsertOptions)

                If blk IsNot Nothing Then

                    Dim dragReturn As PromptResult

                    'Calcul du vecteur de translation 
                    Dim vectorTranslation As Vector3d
                    ' Vector from StartPosition to PointBase. For example, a start of (0,0,0) and
                    ' a base of (10,5,0) give (10,5,0). Equal points give a zero vector, which is
                    ' handed to the jig.
                    If nStartPosition = nPointBase Then vectorTranslation = New Vector3d(0, 0, 0) Else vectorTranslation = nStartPosition.GetVectorTo(nPointBase)

                    'Objet Jig
                    Dim jig As New CsInsertDynBlockJig(blk, vectorTranslation)
                    jig.InsProcess = InsProcess.Insert

                    ' Each pass runs one drag and then acts on its status for the step held in
                    ' jig.InsProcess. The steps advance Insert, then Rotate if requested, then
                    ' Mirror if requested, then Ended.
                    Do

                        dragReturn = ed.Drag(jig)

                        ' Refresh is set only by the Keyword branch. On the pass after a keyword,
                        ' the status of that drag is not evaluated: the reference is made visible
                        ' again, the flag is cleared and another drag starts in the Insert step.
                        If jig.Refresh Then

                            blk = CType(jig.GetEntity(), BlockReference)
                            blk.Visible = True
                            jig.Refresh = False

                            Continue Do

                        End If

                        ' The jig may have moved or rotated its entity, so blk is refreshed from
                        ' it before the status is handled.
                        blk = CType(jig.GetEntity(), BlockReference)

                        'Traitement Dragged
                        Select Case dragReturn.Status

                            ' None (plain Enter) is treated the same as a picked point, so it also
                            ' advances to the next step.
                            Case PromptStatus.OK, PromptStatus.None

                                Select Case jig.InsProcess

                                    Case InsProcess.Insert

                                        ' Kept so that a later Cancel during the Rotate step
                                        ' can restore this position and rotation.
                                        startPosition = blk.Position
                                        startRotation = blk.Rotation

                                        'On passe à la rotation si demandé sinon > Mirror
                                        If Rotate = True Then
                                            jig.InsProcess = InsProcess.Rotate
                                        ElseIf Mirror = True Then
                                            ' The mirror step works on a clone that is appended to
                                            ' model space and highlighted, then handed to the jig
                                            ' as BlkTemp. blk stays the reference that is
                                            ' returned.
                                            mirrorEnt = blk.Clone()
                                            btr.AppendEntity(mirrorEnt)
                                            trans.AddNewlyCreatedDBObject(mirrorEnt, True)
                                            mirrorEnt.Draw()
                                            mirrorEnt.Highlight()
                                            jig.BlkTemp = mirrorEnt
                                            jig.InsProcess = InsProcess.Mirror
                                        Else
                                            jig.InsProcess = InsProcess.Ended
                                        End If

                                    Case InsProcess.Rotate

                                        'On passe au Mirror si demander sinon > Ended
                                        If Mirror = True Then
                                            mirrorEnt = blk.Clone()
                                            btr.AppendEntity(mirrorEnt)
                                            trans.AddNewlyCreatedDBObject(mirrorEnt, True)
                                            mirrorEnt.Draw()
                                            mirrorEnt.Highlight()
                                            jig.BlkTemp = mirrorEnt
                                            jig.InsProcess = InsProcess.Mirror
                                        Else
                                            jig.InsProcess = InsProcess.Ended
                                        End If

                                    Case InsProcess.Mirror

                                        ' Accepting the mirror step erases the clone without
                                        ' copying anything from it to blk. By contrast, Cancel in
                                        ' this step copies its rotation and scale factors to blk.
                                        mirrorEnt.Erase()
                                        jig.InsProcess = InsProcess.Ended

                                End Select

                                ' Ended is reached only through this OK/None branch, and reaching
                                ' it ends the loop.
                                If jig.InsProcess = InsProcess.Ended Then
                                    flagSortie = True
                                End If

                            Case PromptStatus.Cancel

                                Select Case jig.InsProcess
                                    Case InsProcess.Insert
                                        ' The erased reference is still returned to the caller.
                                        ' SetAttributes skips it through its IsErased check.
                                        blk.Erase()
                                        flagSortie = True
                                    ' Cancelling rotation puts the reference back at the point
                                    ' accepted in the Insert step. It also restores the
                                    ' rotation held at that step. The mirror step
                                    ' still follows when Mirror is requested.
                                    Case InsProcess.Rotate
                                        blk.Position = startPosition
                                        blk.Rotation = startRotation
                                        If Mirror = True Then
                                            mirrorEnt = blk.Clone()
                                            btr.AppendEntity(mirrorEnt)
                                            trans.AddNewlyCreatedDBObject(mirrorEnt, True)
                                            mirrorEnt.Draw()
                                            mirrorEnt.Highlight()
                                            jig.BlkTemp = mirrorEnt
                                            jig.InsProcess = InsProcess.Mirror
                                        Else
                                            flagSortie = True
                                        End If
                                    Case InsProcess.Mirror
                                        mirrorEnt.Unhighlight()
                                        ' The clone's rotation and scale factors, as left by the
                                        ' jig, are adopted by the kept reference before the clone
                                        ' is erased.
                                        blk.Rotation = mirrorEnt.Rotation
                                        blk.ScaleFactors = mirrorEnt.ScaleFactors
                                        mirrorEnt.Erase()
                                        flagSortie = True
                                    Case Else
                                        blk.Erase()
                                        flagSortie = True
                                End Select

                            Case PromptStatus.Keyword
                                blk.Highlight()
                                blk.Draw()
                                ' Only this keyword asks for a new base point. Any other keyword
                                ' just restarts the Insert step.
                                If dragReturn.StringResult = "Pointdebase" Then
                                    Dim opts As New PromptPointOptions(vbCrLf & "Spécifiez le point de Base : ")
                                    ' With AllowNone, pressing Enter returns a non-OK status, so
                                    ' OffsetVector keeps its previous value.
                                    opts.AllowNone = True
                                    Dim pr As PromptPointResult = ed.GetPoint(opts)
                                    Select Case pr.Status
                                        Case PromptStatus.OK
                                            ' OffsetVector runs from the reference's current
                                            ' position to the picked point. A position of
                                            ' (100,50,0) and a pick at (110,50,0) give (10,0,0).
                                            jig.OffsetVector = CType(jig.GetEntity(), BlockReference).Position.GetVectorTo(pr.Value)
                                    End Select
                                End If

                                blk.Visible = False
                                blk.Draw()

                                ' A keyword always returns to the Insert step, whichever step was
                                ' active, and Refresh makes the next pass redraw the reference
                                ' visible.
                                jig.InsProcess = InsProcess.Insert

                                jig.Refresh = True

                        End Select

                    Loop Until flagSortie = True

                    ' This must run before SetAttributes, because the attribute references are
                    ' placed with Blk.BlockTransform, which depends on the final position.
                    blk.Position = GetNewPosition(blk.Position, EnabledPosZ)

                    'Init ou MAJ des attributes et Dynprop
                    SetAttributes(trans, blk, bt, BlockName, InsertOptions)

                End If

                ' The commit happens even when blk is Nothing or erased; in those cases nothing
                ' new remains in the database.
                trans.Commit()

            Catch ex As Exception
                MessageBox.Show("InsertBlock Erreur" & vbCrLf & ex.Message, "InsertBlock Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Any exception type lands here, so the caller gets Nothing and the rolled-back
                ' insertion leaves no entities behind.
                blk = Nothing
            Finally
                If trans IsNot Nothing Then
                    trans.Dispose()
                End If
            End Try

        End If

        ' Returns Nothing when InsertOptions is Nothing, the block could not be found or
        ' created, or an error rolled the insertion back.
        Return blk

    End Function

    ''' <summary>
    ''' With EnabledPosZ True, (3,4,7) becomes (3,4,0); otherwise the point is returned unchanged.
    ''' </summary>
    Private Shared Function GetNewPosition(ByVal PtPosition As Point3d, ByVal EnabledPosZ As Boolean) As Point3d

        If EnabledPosZ = True Then
            Return New Point3d(PtPosition.X, PtPosition.Y, 0)
        Else
            Return PtPosition
        End If

    End Function

    ''' <summary>
    ''' Applies the reference's block transform to each attribute reference, then commits the
    ''' transaction it is given. A caller must therefore not use that transaction afterwards.
    ''' </summary>
    Private Shared Sub UpdateAttribute(ByVal Trans As Transaction, ByVal Blk As BlockReference)

        Dim attColl As AttributeCollection
        attColl = Blk.AttributeCollection

        For Each attId As ObjectId In attColl

            Dim attRef As AttributeReference = DirectCast(Trans.GetObject(attId, OpenMode.ForWrite, True, True), AttributeReference)

            attRef.TransformBy(Blk.BlockTransform)

        Next
        Trans.Commit()

    End Sub

    ''' <summary>
    ''' Creates one AttributeReference for each AttributeDefinition in the definition named
    ''' BlockName, then overwrites the texts from InsertOptions. Blk must already be in the
    ''' database, because AppendAttribute and AddNewlyCreatedDBObject need a resident owner. Calling
    ''' this twice on the same reference appends a second set of attributes.
    ''' </summary>
    Private Shared Sub SetAttributes(ByVal Trans As Transaction, ByVal Blk As BlockReference, ByVal bt As BlockTable, ByVal BlockName As String, ByVal InsertOptions As CsInsertOptions)

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Try
            If Blk IsNot Nothing Then

                ' Skips references that are not in the database or were erased by a Cancel during
                ' the Insert step.
                If Blk.ObjectId.IsValid = True And Blk.ObjectId.IsErased = False Then

                    ' The definition is looked up by name in the block table rather than through
                    ' the reference itself.
                    Dim btr As BlockTableRecord = Trans.GetObject(bt(BlockName), OpenMode.ForRead)
                    If btr.HasAttributeDefinitions = True Then

                        For Each attId As ObjectId In btr

                            Dim dbObj As Entity = Trans.GetObject(attId, OpenMode.ForRead)

                            If TypeOf dbObj Is AttributeDefinition Then

                                Dim attDef As AttributeDefinition = DirectCast(dbObj, AttributeDefinition)

                                Dim attRef As AttributeReference = Nothing

                                'Insertion de l'attribute dans le block
                                If attDef IsNot Nothing Then
                                    attRef = New AttributeReference()
                                    attRef.SetPropertiesFrom(attDef)
                                    ' SetPropertiesFrom copies the definition's common entity
                                    ' properties. SetAttributeFromBlock then places the attribute
                                    ' with the reference's transform, so it follows the
                                    ' reference's position, rotation and scale.
                                    attRef.SetAttributeFromBlock(attDef, Blk.BlockTransform)
                                    Blk.AttributeCollection.AppendAttribute(attRef)
                                    Trans.AddNewlyCreatedDBObject(attRef, True)
                                End If

                            End If
                        Next

                    End If

                    'MAJ l'attribute dans le block, si il contient des valurs
                    Dim dynBlockAttributeColl As DynBlockAttributeColl = InsertOptions.DynBlockAttributeColl
                    If dynBlockAttributeColl IsNot Nothing Then
                        ' Runs in its own transaction, nested inside the caller's, so it sees the
                        ' attributes just appended. Its changes only persist when the outer
                        ' transaction commits. Tags with no entry in the collection get empty
                        ' text, overriding the definition defaults.
                        SetBlockDynAttribute(Blk, dynBlockAttributeColl)
                    End If

                End If
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            ' Only AutoCAD runtime exceptions are caught here. Any other exception propagates to
            ' InsertDynBlock, which rolls back the whole insertion.
            ed.WriteMessage(vbCrLf & "*Error* SetAttributes")

        End Try

    End Sub

    ''' <summary>
    ''' Returns a new reference appended to model space. It returns Nothing when the block is
    ''' neither in the drawing nor importable from DwgName, or when a runtime error occurs.
    ''' </summary>
    Private Shared Function GetJigBlock(ByVal Trans As Transaction, ByVal bt As BlockTable, ByVal btr As BlockTableRecord, ByVal InsertOptions As CsInsertOptions) As BlockReference

        Dim ret As BlockReference = Nothing
        Dim DwgName As String = InsertOptions.DwgName
        Dim BlockName As String = InsertOptions.BlockName
        Dim ptPos As Point3d = InsertOptions.StartPosition
        Dim ScaleFactor As Double = InsertOptions.ScaleFactor
        Dim Rotation As Double = InsertOptions.Rotation
        Dim LayerName As String = InsertOptions.LayerName
        Dim LayerIndexColor As Short = InsertOptions.LayerIndexColor
        Dim DynBlockPropertyColl As DynBlockPropertyColl = InsertOptions.DynBlockPropertyColl
        Dim DynBlockAttributeColl As DynBlockAttributeColl = InsertOptions.DynBlockAttributeColl

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Dim blk As BlockReference = Nothing

        Dim ucs As Matrix3d = ed.CurrentUserCoordinateSystem

        Try

            Dim flgInsert As Boolean
            ' A definition already in the drawing takes precedence, and DwgName is consulted only
            ' when the name is missing.
            If bt.Has(BlockName) = True Then
                flgInsert = True
            ElseIf DwgName <> "" Then
                flgInsert = GetExtDynBlock(DwgName, BlockName)
            Else
                flgInsert = False
            End If

            If flgInsert = True Then

                'Création du blocks
                blk = New BlockReference(ptPos, bt(BlockName))
                ' A uniform scale: a ScaleFactor of 2 gives (2,2,2).
                blk.ScaleFactors = New Scale3d(ScaleFactor)
                blk.Visible = True
                blk.Rotation = Rotation
                ' StartPosition and Rotation are applied first and then mapped from the current
                ' UCS to world coordinates. For example, in a UCS turned 90 degrees about Z, a
                ' Rotation of 0 ends up as 90 degrees.
                blk.TransformBy(ucs)

                'CLayers
                If LayerName <> "" Then
                    ' A missing layer is created thawed, on, unlocked, with a Continuous linetype
                    ' and LayerIndexColor, before the reference is put on it.
                    If CsLayers.ExistLayer(LayerName) = False Then
                        Dim li As New LayerItem
                        li.LayerName = LayerName
                        li.Freeze = False
                        li.LayerOn = True
                        li.Lock = False
                        li.ColorIndex = LayerIndexColor
                        li.LineType = "Continuous"
                        li.ColorBitmap = Nothing
                        CsLayers.CreateLayer(li, True, False)
                    End If
                    blk.Layer = LayerName
                End If
                btr.AppendEntity(blk)
                Trans.AddNewlyCreatedDBObject(blk, True)

                'Init ou MAJ les Properties
                If DynBlockPropertyColl IsNot Nothing Then
                    ' Dynamic properties are set only after the reference is appended to model
                    ' space, and the Boolean result is not checked.
                    SetBlockDynProperty(blk, DynBlockPropertyColl)
                End If

                ret = blk

            Else

                ed.WriteMessage(vbCrLf & "*Erreur* Bloc non trouvé !.")

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            ed.WriteMessage(vbCrLf & "*Error* GetJigBlock")
            blk = Nothing

        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Resolves DwgName through CsFileFolder.SubsFullPathFileBiblio and reads the drawing with
    ''' CsBlocks.GetDatabaseFromFile. It then clones the named definition into the working
    ''' database's block table and returns True only after the clone succeeds. If the file database
    ''' is Nothing, it returns False without any message.
    ''' </summary>
    Private Shared Function GetExtDynBlock(ByVal DwgName As String, ByVal BlockName As String) As Boolean

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Dim ret As Boolean
        DwgName = CsFileFolder.SubsFullPathFileBiblio(DwgName)
        Dim ext_db As Database = CsBlocks.GetDatabaseFromFile(DwgName)

        'Db exist AutoCAD ?
        If ext_db IsNot Nothing Then

            'Collection de Block
            Dim objIds As New ObjectIdCollection

            'Demarrage de la transaction, pour la création de la selection de block
            Dim trans As Transaction = ext_db.TransactionManager.StartTransaction

            'Récupération des symboles ds la Db
            Dim bt As BlockTable = CType(trans.GetObject(ext_db.BlockTableId, OpenMode.ForRead), BlockTable)

            Try

                'Ajout dans la collection du block demender 
                objIds.Add(bt(BlockName))
                ' The side transaction is used only to read the definition's id, so it is
                ' committed before cloning.
                trans.Commit()

                Dim idMap As New IdMapping

                'Copy des block de la Db ext vers la Db courante
                ext_db.WblockCloneObjects(objIds, db.BlockTableId, idMap, DuplicateRecordCloning.Replace, False)
                ret = True

            Catch ex As Autodesk.AutoCAD.Runtime.Exception

                ed.WriteMessage(vbCrLf & "*Error* GetBlocExt")
                trans.Abort()

            Finally

                If trans IsNot Nothing Then
                    trans.Dispose()
                End If

            End Try

            ' The side database is released only after the clone has completed.
            ext_db.Dispose()

        End If

        Return ret

    End Function

    ''' <summary>
    ''' For each requested property, every dynamic property of the reference is scanned and the
    ''' value is assigned on a name match. Unknown names are ignored, and with duplicate names the
    ''' last one wins. A rejected value is reported by name and the loop continues, so the function
    ''' still returns True. It also returns True when the reference is not dynamic or the collection
    ''' is empty.
    ''' </summary>
    Public Shared Function SetBlockDynProperty(ByVal BlockRef As BlockReference, ByVal DynBlockPropertyColl As DynBlockPropertyColl) As Boolean

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Try

            If BlockRef.IsDynamicBlock = True AndAlso DynBlockPropertyColl IsNot Nothing AndAlso DynBlockPropertyColl.Count > 0 Then

                Dim pc As DynamicBlockReferencePropertyCollection = BlockRef.DynamicBlockReferencePropertyCollection
                Dim blkProp As DynBlockProperty
                For Each blkProp In DynBlockPropertyColl
                    Dim prop As DynamicBlockReferenceProperty
                    For i As Integer = 0 To pc.Count - 1
                        prop = pc(i)
                        If prop.PropertyName = blkProp.PropertyName Then
                            Try

                                prop.Value = blkProp.Value

                            Catch ex As Autodesk.AutoCAD.Runtime.Exception

                                ed.WriteMessage(vbCrLf & "*Error* Property value : " & prop.PropertyName)

                            End Try
                        End If
                    Next
                Next

            End If

            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            ed.WriteMessage(vbCrLf & "*Error* SetBlockDynProperty")

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Opens the reference in its own transaction. Unlike the overload above, a rejected value
    ''' leaves the loop, so the transaction is not committed and every value already set is
    ''' discarded, with False returned.
    ''' </summary>
    Public Shared Function SetBlockDynProperty(ByVal ObjectId As ObjectId, ByVal DynBlockPropertyColl As DynBlockPropertyColl) As Boolean

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

        Try

            Dim blkRef As BlockReference = CType(trans.GetObject(ObjectId, OpenMode.ForWrite), BlockReference)
            If blkRef.IsDynamicBlock = True AndAlso DynBlockPropertyColl IsNot Nothing AndAlso DynBlockPropertyColl.Count > 0 Then

                Dim pc As DynamicBlockReferencePropertyCollection = blkRef.DynamicBlockReferencePropertyCollection
                Dim blkProp As DynBlockProperty
                For Each blkProp In DynBlockPropertyColl
                    Dim prop As DynamicBlockReferenceProperty
                    For i As Integer = 0 To pc.Count - 1
                        prop = pc(i)
                        If prop.PropertyName = blkProp.PropertyName Then
                            prop.Value = blkProp.Value
                        End If
                    Next
                Next

            End If

            trans.Commit()
            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            ed.WriteMessage(vbCrLf & "*Error* SetBlockDynProperty")

        Finally
            If trans IsNot Nothing Then
                trans.Dispose()
            End If
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Sets the text of every attribute reference from GetTagAttribute, so tags missing from
    ''' DynBlockAttributeColl become empty strings. It returns False on a runtime error, and the
    ''' uncommitted transaction then discards the partial changes.
    ''' </summary>
    Public Shared Function SetBlockDynAttribute(ByVal BlockRef As BlockReference, ByVal DynBlockAttributeColl As DynBlockAttributeColl) As Boolean

        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

        Try

            Dim attRefColl As AttributeCollection = BlockRef.AttributeCollection

            If attRefColl.Count > 0 Then

                For Each attId As ObjectId In attRefColl

                    Dim attRef As AttributeReference = DirectCast(trans.GetObject(attId, OpenMode.ForWrite, False), AttributeReference)
                    attRef.TextString = GetTagAttribute(DynBlockAttributeColl, attRef.Tag)

                Next

            End If

            trans.Commit()
            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            Return False

        Finally
            If trans IsNot Nothing Then
                trans.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same as the overload above, but opens the entity by id. When the entity is not a
    ''' BlockReference, nothing changes and it still commits and returns True.
    ''' </summary>
    Public Shared Function SetBlockDynAttribute(ByVal ObjectId As ObjectId, ByVal DynBlockAttributeColl As DynBlockAttributeColl) As Boolean

        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction

        Try

            Dim ent As Entity = DirectCast(trans.GetObject(ObjectId, OpenMode.ForWrite, False), Entity)

            If TypeOf ent Is BlockReference Then

                Dim attRefColl As AttributeCollection = DirectCast(ent, BlockReference).AttributeCollection

                If attRefColl.Count > 0 Then

                    For Each attId As ObjectId In attRefColl

                        Dim attRef As AttributeReference = DirectCast(trans.GetObject(attId, OpenMode.ForWrite, False), AttributeReference)
                        attRef.TextString = GetTagAttribute(DynBlockAttributeColl, attRef.Tag)

                    Next

                End If

            End If

            trans.Commit()
            Return True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            Return False

        Finally
            If trans IsNot Nothing Then
                trans.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns the text of the last item whose tag matches, compared without regard to case, or an
    ''' empty string when none match. For example, items (NUM,"A1") and (num,"B2") with the tag
    ''' "Num" give "B2".
    ''' </summary>
    Private Shared Function GetTagAttribute(ByVal DynBlockAttributeColl As DynBlockAttributeColl, ByVal Tag As String) As String

        Try

            Dim ret As String = String.Empty
            If DynBlockAttributeColl.Count > 0 Then

                For Each abi As DynBlockAttributeItem In DynBlockAttributeColl

                    If abi.Tag = Tag Then ret = abi.Text

                Next

            Else

                ret = String.Empty

            End If

            Return ret

        Catch ex As Autodesk.AutoCAD.Runtime.Exception

            Return String.Empty

        End Try

    End Function

End Class
