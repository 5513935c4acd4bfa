' Implements an AutoCAD command that cleans the active drawing according to options picked in a
' modal dialog, after a licence check. The dialog object carries the options and the target object
' ids, either every model-space entity or a user selection, from the dialog loop to each cleaning
' pass. Passes run in a fixed order: helper layers, layer-state save, entities, block definitions,
' SOLID hatches, layer colours, dimension colours, Z check, purge and regen. Each pass opens its
' own transaction on the working database and commits it at its end, so a later pass sees what an
' earlier one changed. One shared per-entity routine applies the common rules both to top-level
' entities and to entities inside block definitions. Option Compare Text makes every '=' string
' test case-insensitive, so a pattern named "solid" matches "SOLID" and document names match
' regardless of case.
Option Compare Text

Imports LorbeNia
Imports MelviBex
Imports System.IO
Imports Selrevel.WPF.Licence.Manager
Imports Ac = Autodesk.AutoCAD.ApplicationServices.Application
Imports AcAp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Colors
Imports Autodesk.AutoCAD.EditorInput

Public Class CsAcDwgCleaner
    Private Ids As ObjectIdCollection

#Region "AutoCad Command"

#End Region

    ''' <summary>
    ''' Entry point for the SSDWGCLEANER command; everything below works on the active document and
    ''' the host's working database.
    ''' </summary>
    <CommandMethod("SSDWGCLEANER")> _
    Public Sub CmdDwgCleaner()

        ' The command ends silently, with no message, when the licence status is None; any other
        ' status lets it continue.
        If (CsAcAppTools.AcLicenceManager.LicenceStatus = LicStatus.None) Then Exit Sub


        ' The database comes from HostApplicationServices while the editor, lock and dialog target
        ' come from the active document; these are the same drawing when the command runs in the
        ' active drawing.
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim OpenDrawingTest As Boolean
        Dim CommandName As String = "DwgCleaner"

        Dim ThisDrawing As Document = AcAp.DocumentManager.MdiActiveDocument
        ' The lock is released only in the Finally block, so it covers the dialog loop and every
        ' cleaning pass, and it is still released if a non-AutoCAD exception escapes.
        Dim DocLock As DocumentLock = ThisDrawing.LockDocument

        ' OpenDrawingTest doubles as the "go ahead" flag for one OK round: it is cleared when the
        ' sample drawing is opened or when no objects are found, and the cleaning block at the
        ' second test is then skipped.
        OpenDrawingTest = True

        Try
            Dim ACDwgCleanerDialog As New CFAcDwgCleaner
            With ACDwgCleanerDialog

                ' Defaults before the first display: whole-drawing mode with no selection, so
                ' pressing OK straight away cleans all of model space.
                .AllDrawing = True
                .SelResult = AcSelResult.None 'Pas de sélection
                .LayerColl = CsLayers.LstLayers(False, False) 'Seulement les calques non gelés

                ' Cleared before the first display so the sample-drawing branch runs only when the
                ' user ticks that option.
                .OpenDwgTest = False
                ' The dialog is shown again after each Retry (object selection) and after any
                ' result other than OK or Cancel; the options set on the dialog persist between
                ' displays because the same instance is reused.
                Do
                    Ac.ShowModalDialog(ACDwgCleanerDialog)
                    ' Lets pending window messages, such as repainting after the dialog closes, be
                    ' handled before the drawing is read or prompted.
                    System.Windows.Forms.Application.DoEvents()
                    Select Case .DialogResult
                        Case DialogResult.OK

                            ' With the test option set, the sample drawing under the support
                            ' path's Sample folder is opened and no cleaning runs; because the
                            ' result is OK, the loop then ends.
                            If .OpenDwgTest = True Then
                                OpenDrawingTest = False

                                ' ****** BootStrap *****************************************
                                'Should be only for Development...
                                OpenDwgFile(Path.Combine(CsFileFolder.GetCurrentSupportPath, "Sample", "TestDwgCleaner.dwg"))
                                ' ****** BootStrap *****************************************

                            End If
                            If OpenDrawingTest Then

                                ' Whole-drawing mode collects the model-space ids at this moment
                                ' and overwrites any selection stored by an earlier Retry, so a
                                ' selection only counts when AllDrawing is off.
                                If .AllDrawing Then

                                    ' An empty model space gives Count 0: a warning is shown,
                                    ' nothing is cleaned, and since the result is OK the loop ends
                                    ' and the command must be run again.
                                    .ObjectIdColl = GetAllsEntitiesIds()
                                    If Not .ObjectIdColl Is Nothing Then
                                        If .ObjectIdColl.Count > 0 Then
                                            OpenDrawingTest = True
                                        Else
                                            MessageBox.Show("Aucun objet dans le dessin !.", CommandName, _
                                                       MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            OpenDrawingTest = False
                                        End If
                                    Else
                                        MessageBox.Show("Aucun objet dans le dessin !.", CommandName, _
                                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        OpenDrawingTest = False
                                    End If

                                Else

                                    ' Selection mode relies on ids stored by a previous Retry;
                                    ' pressing OK without selecting first shows the warning and,
                                    ' the result being OK, ends the command without cleaning.
                                    If Not .ObjectIdColl Is Nothing Then
                                        If .ObjectIdColl.Count > 0 Then
                                            OpenDrawingTest = True
                                        Else
                                            MessageBox.Show("Aucune Sélection !.", CommandName, _
                                                   MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                            OpenDrawingTest = False
                                        End If
                                    Else
                                        MessageBox.Show("Aucune Sélection !.", CommandName, _
                                               MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        OpenDrawingTest = False
                                    End If
                                End If


                            End If


                            ' From here the passes run in a fixed order; the order matters, for
                            ' example layers are created before entities are moved onto them and
                            ' the layer state is saved before layer colours change.
                            If OpenDrawingTest Then 'Si le dessin est ouvert

                                Ed.WriteMessage(vbCrLf & "Restaure le SCU Général...")
                                CsCoords.RestoreWCS()

                                'Création du calque des hachures si besoin
                                If (.ModHatch Or .ModHatchBlocks) And Not .EraseHatch Then
                                    If Not CsLayers.ExistLayer(.LayerHatchName) Then _
                                    CsLayers.CreateLayer(New LayerItem With {.LayerName = ACDwgCleanerDialog.LayerHatchName, .Freeze = False, .LayerOn = True, .Lock = False, .ColorIndex = 7S, .LineType = "Continuous", .ColorBitmap = Nothing}, False, True)
                                End If

                                'Création du calque des solides si besoin
                                If (.ModSolide Or .ModSolideBlocks) And Not .EraseSolide Then
                                    If Not CsLayers.ExistLayer(.LayerSolideName) Then _
                                    CsLayers.CreateLayer(New LayerItem With {.LayerName = ACDwgCleanerDialog.LayerSolideName, .Freeze = False, .LayerOn = True, .Lock = False, .ColorIndex = 7S, .LineType = "Continuous", .ColorBitmap = Nothing}, False, True)
                                End If

                                ' The first run saves SSDWGCLEANER_ORIGINAL; every later run only
                                ' writes SSDWGCLEANER_LAST, so ORIGINAL keeps the layer state from
                                ' before the first cleaning. Saving happens before ModLayerColor
                                ' so the old colours can be restored.
                                If (.SaveLayersState) Then
                                    Dim lsm As LayerStateManager = Db.LayerStateManager
                                    Dim lsMask As LayerStateMasks
                                    ' The saved state covers only on/off, frozen/thawed and layer
                                    ' colour; other layer properties are not recorded.
                                    lsMask = LayerStateMasks.On Or LayerStateMasks.Frozen Or LayerStateMasks.Color
                                    If lsm.HasLayerState("SSDWGCLEANER_ORIGINAL") Then
                                        CsLayerManager.SaveLayerState("SSDWGCLEANER_LAST" _
                                   , lsMask)
                                    Else
                                        CsLayerManager.SaveLayerState("SSDWGCLEANER_ORIGINAL" _
                                 , lsMask)
                                    End If
                                End If

                                If .ModEntity Then
                                    Ed.WriteMessage(vbCrLf & "Traitement des Entités...")
                                    Ed.UpdateScreen()
                                    ' Runs on the target ids only (model space or selection), not
                                    ' on entities inside block definitions.
                                    ModEntity(.ObjectIdColl, .DwgCleanerItem)
                                End If

                                'Traite les blocks
                                If .ModRefBlocks Then
                                    Ed.WriteMessage(vbCrLf & "Traitement des Références de blocs...")
                                    Ed.UpdateScreen()
                                    ' Block definitions are processed as a whole: every named
                                    ' definition in the drawing is cleaned, whatever the
                                    ' whole-drawing or selection setting.
                                    If .ModRefBlocks Then ModRefBlock(.DwgCleanerItem)
                                End If

                                'replace hatch SOLID par color de l'entité
                                If (.ModHatchSolid) Then
                                    ' The separate SOLID-hatch pass on the targets runs only when
                                    ' ModEntity is off, because the shared per-entity routine
                                    ' already erases SOLID hatches during ModEntity when both
                                    ' SOLID options are set.
                                    If (.ModHatchSolidInDoc And Not .ModEntity) Then ModHatchSolidInDoc(.ObjectIdColl, .DwgCleanerItem)
                                    ' Runs after ModRefBlock, so for entities in block definitions
                                    ' the ByBlock colour set there overrides the ByLayer colour
                                    ' ModRefBlock may have set.
                                    If (.ModHatchSolidInBlock) Then ModHatchSolidInBlock(.DwgCleanerItem)
                                End If

                                'Modifie la couleur des calques
                                If .ModLayersColor Then
                                    Ed.WriteMessage(vbCrLf & "Traitement des Calques...")
                                    Ed.UpdateScreen()
                                    ' Whole-drawing mode recolours every layer in the layer table;
                                    ' selection mode recolours only the layers used by the
                                    ' selected entities.
                                    If .AllDrawing Then ModLayerColor(.LayerColorIndex) Else ModLayerColor(.LayerColorIndex, .ObjectIdColl)
                                End If

                                'Modifie la couleur des Styles de cote
                                If .ModDimStyle Then
                                    Ed.WriteMessage(vbCrLf & "Traitement des Styles de cotes...")
                                    Ed.UpdateScreen()
                                    ' Both calls use the same target ids: the first recolours the
                                    ' dimensions and their styles, the second recolours the arrow
                                    ' blocks named by those styles.
                                    ModDimColor(.ObjectIdColl) 'Dimension
                                    ModDimBlkColor(.ObjectIdColl) 'Blocks de Dimension
                                End If


                                If .OptZposition Then
                                    Ed.WriteMessage(vbCrLf & "Control Z : Traitement des éléments...")
                                    Ed.UpdateScreen()

                                    Dim clcp As New CsCtrlPosition
                                    ' Both checks run and their counts are added; the combined
                                    ' count is kept in NbCtrlZ.
                                    Dim NbCtrlZ As Integer = clcp.CtrlZEntities() + clcp.CtrlZRefBlock()

                                End If


                                If .PurgeAll Then
                                    Ed.WriteMessage(vbCrLf & "Purge le dessin...")
                                    Ed.UpdateScreen()
                                    ' Purge goes through the COM interop helper, passing False,
                                    ' after all other changes so that objects left unused by the
                                    ' cleaning can be removed.
                                    SSAcAppInterop.SSAcInterop.CsAcApplication.SetComPurgeAll(False)
                                End If
                                Ed.WriteMessage(vbCrLf & "Régènère le dessin...")
                                Ed.UpdateScreen()
                                ' Regenerates so that colour, layer and erase changes made in the
                                ' transactions are redrawn.
                                Ed.Regen()

                            End If

                        ' Retry closes the dialog to let the user pick objects in the drawing; the
                        ' result is stored on the dialog and the loop shows it again with that
                        ' selection.
                        Case DialogResult.Retry
                            .ObjectIdColl = CsGetEntity.GetSelection("Choix des objets :")
                            .SelResult = AcSelResult.None

                    End Select

                Loop Until .DialogResult = System.Windows.Forms.DialogResult.OK Or _
               .DialogResult = System.Windows.Forms.DialogResult.Cancel

            End With


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("SSDWGCLEANER *Error*")
            Ed.UpdateScreen()

        Finally
            ' Releases the document lock taken at the start, whether the command finished, failed
            ' with an AutoCAD exception or was cancelled.
            DocLock.Dispose()
        End Try
    End Sub

#Region "Sub ModEntity"

    ''' <summary>
    ''' Returns the ids of all non-erased, valid entities in model space only (paper-space layouts
    ''' are not read). A new collection is returned in every case, so an empty model space or a
    ''' failed read gives an empty collection.
    ''' </summary>
    Private Function GetAllsEntitiesIds() As ObjectIdCollection

        Dim ObjectIdColl As New ObjectIdCollection
        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Try
            Dim BlockTable As BlockTable = Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            Dim BlockTableRecord As BlockTableRecord = Trans.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            For Each ObjectId As ObjectId In BlockTableRecord
                If ObjectId.IsErased = False And ObjectId.IsValid = True Then
                    ObjectIdColl.Add(ObjectId)

                End If
            Next

            ' Commit ends the read-only transaction; nothing was changed, so it has no effect on
            ' the drawing.
            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("GetAllsEntitiesIds *Error*")
            Trans.Abort()

        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try

        Return ObjectIdColl
    End Function

    ''' <summary>
    ''' Applies the common per-entity options within the caller's transaction, so Ent must already
    ''' be open for write. It serves both ModEntity (top-level entities) and ModRefBlock (entities
    ''' in block definitions). An AutoCAD exception stops the remaining rules for this entity only;
    ''' the caller then moves on to the next entity.
    ''' </summary>
    Private Sub ModInEntityAndRefBlock(ByVal Trans As Transaction, ByVal Ent As Entity, ByVal DwgCleanerItem As AcDwgCleanerItem)
        Try

#Region "Efface les entités..."

            With DwgCleanerItem

                '*********************** Calque par défaut ************************************
                If .ModColorByLayer Then
                    ' Resets the entity colour to ByLayer; the same flag also rewrites MText
                    ' inline colours and attribute colours below.
                    Ent.ColorIndex = CType(AcColorIndex.AcByLayer, Short)
                End If

                '******************************************************************************
                'Modifie la largeur des lignes
                '******************************************************************************
                If .ModLineWidth Then
                    ' Lineweight becomes ByLayer so the layer's lineweight is used.
                    Ent.LineWeight = LineWeight.ByLayer
                End If


                '******************************************************************************
                'Modifie la largeur des polylignes
                '******************************************************************************
                If .ModPolylines Then
                    ' Only lightweight polylines are matched; 2D and 3D polyline types are not
                    ' Polyline and keep their widths.
                    If TypeOf Ent Is Polyline Then
                        Dim Pline As Polyline = Ent
                        ' A constant width of 0 gives every segment zero start and end width, so
                        ' the polyline is drawn thin.
                        Pline.ConstantWidth = 0
                    End If
                End If

                'Efface les solides 3D
                If TypeOf Ent Is Solid3d Then
                    If .Erase3DSolide Then
                        Ent.Erase()
                    End If
                End If

                'Efface les Maillages
                If (TypeOf Ent Is PolygonMesh) Or (TypeOf Ent Is SubDMesh) Or (TypeOf Ent Is Surface) Then
                    If .EraseMaillage Then
                        Ent.Erase()
                    End If
                End If


                ' MText colours can be set inline in its contents, and inline codes override the
                ' entity colour, so both are changed.
                If TypeOf Ent Is MText Then

                    Dim Mtxt As MText = Ent

                    If .ModColorByLayer Then
                        Mtxt.Contents = SetColorContents(Mtxt.Contents, AcColorIndex.AcByLayer)
                        Mtxt.ColorIndex = CType(AcColorIndex.AcByLayer, Short)
                    End If

                    If .ModTextStyle Then
                        ' Text returns the contents without formatting codes, so assigning it back
                        ' drops all inline formatting, including the colour codes just rewritten;
                        ' "{\C1;A}" becomes "A".
                        Mtxt.Contents = Mtxt.Text 'Efface la formation d'origine
                    End If

                End If

                ' Attributes are separate objects owned by the reference, so they are opened one
                ' by one in the caller's transaction; only the ByLayer colour option is applied to
                ' them.
                If TypeOf Ent Is BlockReference Then
                    Dim Bref As BlockReference = Ent
                    If Bref.AttributeCollection.Count > 0 Then

                        For Each AttributeId As ObjectId In Bref.AttributeCollection
                            Dim Attref As AttributeReference
                            Attref = Trans.GetObject(AttributeId, OpenMode.ForWrite, False)
                            If Not Attref Is Nothing Then
                                With Attref
                                    If DwgCleanerItem.ModColorByLayer Then
                                        .ColorIndex = CType(AcColorIndex.AcByLayer, Short)
                                    End If
                                End With
                            End If
                        Next
                    End If
                End If

                ' Because this routine also serves block definitions, this branch erases SOLID
                ' hatches inside blocks too when ModRefBlock runs with both SOLID options set.
                If .ModHatchSolid And .ModHatchSolidInDoc Then 'Si on modifie les Hatch SOLID dans les dessins
                    If TypeOf Ent Is Hatch Then 'Si c'est un HATCH
                        ' Under Option Compare Text this test is case-insensitive, so "solid" and
                        ' "Solid" also match.
                        If CType(Ent, Hatch).PatternName = "SOLID" Then 'Si c'est un SOLID
                            Ent.Erase() 'Efface le Hatch SOLID
                        End If
                    End If
                End If

            End With


#End Region


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Dim ErrorMess As String = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Cleans each entity in ObjIds in one transaction: shared rules first, then hatch, 2D solid,
    ''' point and wipeout options. An AutoCAD exception outside the shared routine aborts the whole
    ''' transaction, so no change from this pass is kept.
    ''' </summary>
    Private Sub ModEntity(ByVal ObjIds As ObjectIdCollection, ByVal DwgCleanerItem As AcDwgCleanerItem)

        'Déverrouille tous les calques pour modifier les éléments
        CsLayers.LockLayers(False)

        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Try


            Dim Ent As Entity
            Dim EntId As ObjectId
            Dim NbModEnt As Integer
            'Traite les entités

            For Each EntId In ObjIds

                ' Ids already erased or no longer valid are skipped and are not counted.
                If EntId.IsErased = False And EntId.IsValid = True Then
                    With DwgCleanerItem
                        ' Opening for write on a locked layer raises an error, which is why all
                        ' layers were unlocked above; the False argument stops erased objects from
                        ' being opened.
                        Ent = Trans.GetObject(EntId, OpenMode.ForWrite, False)
                        ModInEntityAndRefBlock(Trans, Ent, DwgCleanerItem)

                        If (.ModHatch) Then 'Si on modifie les Hatch
                            ' The shared routine may have just erased a SOLID hatch, so erased
                            ' hatches are skipped here.
                            If TypeOf Ent Is Hatch AndAlso Not Ent.IsErased Then 'Si c'est un HATCH
                                Dim Hat As Hatch = Ent
                                If .EraseHatch Then
                                    Ent.Erase() 'Efface le Hatch
                                Else
                                    ' Moves the hatch onto the layer created by the command before
                                    ' this pass.
                                    Ent.Layer = .LayerHatchName 'Deplace le Hatch sur le calque
                                End If
                            End If
                        End If

                        If .ModSolide Then 'Si on modifie les Solide surfaçiques
                            ' Solid is the 2D filled solid type, distinct from Solid3d handled in
                            ' the shared routine.
                            If TypeOf Ent Is Solid Then 'Si c'est un SOLIDE
                                If .EraseSolide Then
                                    Ent.Erase() 'Efface le SOLIDE
                                Else
                                    Ent.Layer = .LayerSolideName 'Deplace le SOLIDE sur le calque
                                End If
                            End If
                        End If

                        'Effacer les points
                        If TypeOf Ent Is DBPoint Then
                            If .EraseNodal Then Ent.Erase()
                        End If

                        'Effacer les Masques
                        If TypeOf Ent Is Wipeout Then
                            If .EraseWipeOut Then Ent.Erase()
                        End If

                        ' The count includes every valid entity visited, not only changed ones; 50
                        ' ids with 3 already erased reports 47.
                        NbModEnt += 1
                    End With
                End If

            Next

            ' All changes of this pass become visible together at commit; the message is written
            ' only after a successful commit.
            Trans.Commit()
            Ed.WriteMessage(vbCrLf & NbModEnt.ToString & " Entité(s) Modifié(s)")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModEntity *Error*")
            Trans.Abort()

        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites inline \C colour codes in MText contents to the given index. Codes are collected
    ''' from \C255 down to \C0 and matched with their closing semicolon, so one code never matches
    ''' inside another. For "{\C1;A}\C12;B" with 256 the result is "{\C256;A}\C256;B", and a
    ''' rewritten \C256; is not matched again by \C25; or \C2;. Contains and Replace are ordinal and case-sensitive whatever
    ''' Option Compare says, so lowercase \c true-colour codes stay as they are.
    ''' </summary>
    Private Function SetColorContents(ByVal Contents As String, ByVal ColorIndex As AcColorIndex) As String
        Dim ColorArr As New ArrayList
        Dim i As Integer = 255
        Do
            If ((Contents.Contains("\C" & i.ToString & ";")) AndAlso _
                  (Not ColorArr.Contains("\C" & i.ToString & ";"))) Then _
                  ColorArr.Add("\C" & i.ToString & ";")
            i -= 1
        Loop Until i < 0

        For Each ColorStr As String In ColorArr
            Contents = Contents.Replace(ColorStr, "\C" & CType(ColorIndex, Short).ToString & ";")
        Next

        Return Contents
    End Function

    ''' <summary>
    ''' Erases SOLID-pattern hatches among the given ids in one transaction, after unlocking all
    ''' layers so that entities can be opened for write.
    ''' </summary>
    Private Sub ModHatchSolidInDoc(ByVal ObjIds As ObjectIdCollection, ByVal DwgCleanerItem As AcDwgCleanerItem)

        'Déverrouille tous les calques pour modifier les éléments
        CsLayers.LockLayers(False)

        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()


        Try
            Dim Ent As Entity
            Dim EntId As ObjectId
            Dim NbModEnt As Integer
            'Efface les hachures SOLID

            For Each EntId In ObjIds

                If EntId.IsErased = False And EntId.IsValid = True Then
                    With DwgCleanerItem
                        Ent = Trans.GetObject(EntId, OpenMode.ForWrite, False)


                        If (.ModHatchSolidInDoc) Then 'Supprimer les Hatch SOLID
                            If TypeOf Ent Is Hatch Then 'Si c'est un HATCH
                                If CType(Ent, Hatch).PatternName = "SOLID" Then 'Si c'est un SOLID
                                    Ent.Erase() 'Efface le Hatch SOLID
                                End If
                            End If

                        End If

                        ' Incremented for each valid id visited, whether or not it was a SOLID
                        ' hatch.
                        NbModEnt += 1
                    End With
                End If

            Next

            Trans.Commit()
            Ed.WriteMessage(vbCrLf & NbModEnt.ToString & " Hachure(s) SOLID Supprimé(s)")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModHatchSolidInDoc *Error*")
            Trans.Abort()

        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try


    End Sub

#End Region

#Region "Sub ModRefBlocks"

    ''' <summary>
    ''' Walks every block table record and applies the shared rules plus the block-specific hatch,
    ''' solid, point and wipeout options to every entity inside it, all in one transaction.
    ''' </summary>
    Public Sub ModRefBlock(ByVal DwgCleanerItem As AcDwgCleanerItem)

        'Déverrouille tous les calques pour modifier les éléments
        CsLayers.LockLayers(False)

        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Try
            Dim BlkTable As BlockTable = CType(Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite),  _
                                                                 BlockTable)

            Dim NbModBlock As Integer
            For Each ObjectId As ObjectId In BlkTable
                With DwgCleanerItem
                    Dim BlkTableRec As BlockTableRecord = CType(Trans.GetObject(ObjectId, _
                              OpenMode.ForWrite, False), BlockTableRecord)

                    ' Names starting with "*" are the model and paper space records and anonymous
                    ' blocks, so these are left alone; model-space entities are handled by
                    ' ModEntity instead.
                    If Not BlkTableRec.Name.StartsWith("*") Then

                        NbModBlock += 1

                        For Each SubEntId As ObjectId In BlkTableRec
                            ' Not binds more loosely than '=', so this reads as "not erased and
                            ' valid".
                            If Not SubEntId.IsErased = True And SubEntId.IsValid = True Then
                                Dim Ent As Entity = Trans.GetObject(SubEntId, OpenMode.ForWrite, False)

                                ModInEntityAndRefBlock(Trans, Ent, DwgCleanerItem)

                                If .ModHatchBlocks Then 'Supprimer les Hatch dans les blocks
                                    ' Skips hatches the shared routine has already erased in this
                                    ' same call.
                                    If TypeOf Ent Is Hatch AndAlso Not Ent.IsErased Then 'Si c'est un HATCH
                                        If .EraseHatch Then
                                            Ent.Erase() 'Efface le Hatch
                                        Else
                                            Ent.Layer = .LayerHatchName 'Deplace le Hatch sur le calque
                                        End If
                                    End If
                                End If

                                If .ModSolideBlocks Then 'Si on modifie les Solide surfaçiques
                                    If TypeOf Ent Is Solid Then 'Si c'est un SOLIDE
                                        If .EraseSolide Then
                                            Ent.Erase() 'Efface le SOLIDE
                                        Else
                                            Ent.Layer = .LayerSolideName 'Deplace le SOLIDE sur le calque
                                        End If
                                    End If
                                End If

                                'Effacer les points
                                If TypeOf Ent Is DBPoint Then
                                    If .EraseNodalBlocks Then Ent.Erase() 'Efface le Points
                                End If


                                'Effacer les Masques
                                If TypeOf Ent Is Wipeout Then
                                    If .EraseWipeOutBlocks Then Ent.Erase()
                                End If

                            End If
                        Next

                    End If

                End With
            Next

            Trans.Commit()
            Ed.WriteMessage(vbCrLf & NbModBlock.ToString & " Définition(s) de bloc Modifié(s)")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModRefBlock *Error*")
        Finally
            ' Disposing an uncommitted transaction rolls it back, so after an error none of this
            ' pass's block changes are kept.
            Trans.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Second pass over every named block definition: colour index 0 (ByBlock) for inner entities
    ''' when both ModEntity and ModColorByLayer are set, and removal of SOLID-pattern hatches.
    ''' </summary>
    Public Sub ModHatchSolidInBlock(ByVal DwgCleanerItem As AcDwgCleanerItem)

        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Try
            Dim BlkTable As BlockTable = CType(Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite),  _
                                                                 BlockTable)

            Dim NbModBlock As Integer
            For Each ObjectId As ObjectId In BlkTable
                With DwgCleanerItem
                    Dim BlkTableRec As BlockTableRecord = CType(Trans.GetObject(ObjectId, _
                              OpenMode.ForWrite, False), BlockTableRecord)

                    If Not BlkTableRec.Name.StartsWith("*") Then
                        NbModBlock += 1
                        For Each SubEntId As ObjectId In BlkTableRec
                            If Not SubEntId.IsErased = True And SubEntId.IsValid = True Then

                                Dim Ent As Entity = Trans.GetObject(SubEntId, OpenMode.ForWrite, False)

                                If (DwgCleanerItem.ModEntity) Then
                                    ' Index 0 is ByBlock, so these entities take the colour of
                                    ' each block reference that inserts them.
                                    If DwgCleanerItem.ModColorByLayer Then _
                                    Ent.ColorIndex = 0
                                End If

                                ' The command calls this only when ModHatchSolid is set, so this
                                ' test holds on that path; other callers depend on the flag.
                                If (.ModHatchSolid) Then
                                    If TypeOf Ent Is Hatch Then 'Si c'est un HATCH
                                        If CType(Ent, Hatch).PatternName = "SOLID" Then 'Si c'est un SOLID
                                            Ent.Erase() 'Efface le Hatch SOLID
                                        End If
                                    End If
                                End If

                            End If
                        Next
                    End If
                End With
            Next

            ' Commits both the ByBlock colours and the erased hatches together.
            Trans.Commit()
            Ed.WriteMessage(vbCrLf & NbModBlock.ToString & " Définition(s) de bloc Modifié(s)")

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModHatchSolidInBlock *Error*")
        Finally
            Trans.Dispose()

        End Try

    End Sub

#End Region

#Region "Sub ModLayer Color"


    ''' <summary>
    ''' Two steps: gather the distinct layers used by the given entities, then set each of those
    ''' layers to the given ACI colour. Ten entities on layers "0" and "Walls" recolour exactly two
    ''' layers; a Nothing or empty collection recolours none.
    ''' </summary>
    Private Sub ModLayerColor(ByVal ColorIndex As Short, ByVal ObjIds As ObjectIdCollection)

        ' Start a transaction
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim LayerIdColl As New ObjectIdCollection

        Dim EntLayerId As ObjectId
        Try
            If ObjIds IsNot Nothing AndAlso ObjIds.Count > 0 Then

                For Each EntId As ObjectId In ObjIds
                    If EntId.IsErased = False And EntId.IsValid = True Then
                        ' Only the layer id is needed from each entity, so it is opened for read.
                        EntLayerId = CType(Trans.GetObject(EntId, OpenMode.ForRead, False), Entity).LayerId
                        ' Keeps each layer once, so each layer is opened and recoloured a single
                        ' time.
                        If Not LayerIdColl.Contains(EntLayerId) Then LayerIdColl.Add(EntLayerId)
                    End If
                Next

            End If


            For Each LayerId As ObjectId In LayerIdColl
                ' The colour is set as an ACI index (ColorMethod.ByAci) from the value chosen in
                ' the dialog.
                CType(Trans.GetObject(LayerId, OpenMode.ForWrite), LayerTableRecord).Color = Color.FromColorIndex(ColorMethod.ByAci, CType(ColorIndex, Short))
            Next

            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()

        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets every non-erased layer in the layer table to the same ACI colour in one transaction; an
    ''' AutoCAD exception aborts it and no layer keeps a new colour.
    ''' </summary>
    Private Sub ModLayerColor(ByVal ColorIndex As Short)

        'Modifie la couleur de tous les calques
        '***************************************************************
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Try

            'Listing de tous les calques du dessin en cours
            '******************************************************
            Dim LayerTab As LayerTable = CType(Trans.GetObject(Db.LayerTableId,  _
                                            OpenMode.ForWrite), LayerTable)

            If LayerTab IsNot Nothing Then
                For Each LayerId As ObjectId In LayerTab
                    If LayerId.IsErased = False And LayerId.IsValid = True Then
                        CType(Trans.GetObject(LayerId, OpenMode.ForWrite), LayerTableRecord).Color = Color.FromColorIndex(ColorMethod.ByAci, CType(ColorIndex, Short))
                    End If
                Next

            End If

            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()

        Finally
            If Not Trans Is Nothing Then
                Trans.Dispose()
            End If
        End Try
    End Sub
#End Region

#Region "Sub ModDim Color"

    ''' <summary>
    ''' Shared variant needing no instance: recolours every dimension in model space and every
    ''' dimension style in the drawing to ByLayer, in one transaction.
    ''' </summary>
    Public Shared Sub ModDimColor()
        Dim ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase

        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        ' Index 256 with ColorMethod.ByLayer is the ByLayer colour used for all four dimension
        ' colour properties.
        Dim NewColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256) 'ColorIndex=256 (ByLayer)
        Dim BackColor As Color = Color.FromColorIndex(ColorMethod.ByBlock, 0) 'ColorIndex=0 (ByBlock)

        Try
            ' Using disposes the transaction; if an exception occurs before Commit, disposal rolls
            ' back every change of this method.
            Using trans
                Dim BlockTable As BlockTable = trans.GetObject(db.BlockTableId, OpenMode.ForWrite)
                Dim ModelSpace As BlockTableRecord = trans.GetObject(BlockTable(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each ObjId As ObjectId In ModelSpace

                    If ObjId.IsErased = False And ObjId.IsValid = True Then
                        Dim Ent As Entity = trans.GetObject(ObjId, OpenMode.ForWrite, False)

                        ' Setting the colours on the dimension itself creates overrides on that
                        ' dimension; the style is changed separately below so that dimensions
                        ' without overrides also follow it.
                        If TypeOf Ent Is Dimension Then
                            With CType(Ent, Dimension)
                                .DimTFillClr = NewColor       'Background
                                .DimClrD = NewColor           'Lignes de cote
                                .DimClrE = NewColor           'Lignes d'attache
                                .DimClrT = NewColor           'Texte de cote
                            End With
                        End If

                    End If

                Next

                'Tous les styles de cotes du document
                '*******************************************
                'D'abord récupérer l'identifiant de la table des DimsStyles
                Dim DimStyleTable As DimStyleTable = trans.GetObject(db.DimStyleTableId, OpenMode.ForWrite)

                Dim DimStyleTabRec As DimStyleTableRecord

                ' Every style record is changed, including styles that no dimension uses.
                For Each ObjectId As ObjectId In DimStyleTable
                    If ObjectId.IsErased = False And ObjectId.IsValid = True Then
                        DimStyleTabRec = trans.GetObject(ObjectId, OpenMode.ForWrite)

                        With DimStyleTabRec
                            .DimTFillClr = NewColor       'Background
                            .DimClrD = NewColor           'Lignes de cote
                            .DimClrE = NewColor           'Lignes d'attache
                            .DimClrT = NewColor           'Texte de cote
                        End With
                    End If
                Next

                trans.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("ModDimColor *Error*")

        End Try

    End Sub

    ''' <summary>
    ''' Recolours the dimensions among ObjIds to ByLayer and records their style ids, then recolours
    ''' only those styles. Three dimensions on "Standard" and one on "ISO" update four dimensions
    ''' and two styles; ids that are not dimensions are opened and left unchanged.
    ''' </summary>
    Private Sub ModDimColor(ByVal ObjIds As ObjectIdCollection)
        Dim ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim DimStyleIdColl As New ObjectIdCollection
        Dim NewColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256) 'ColorIndex=256 (ByLayer)
        Dim BackColor As Color = Color.FromColorIndex(ColorMethod.ByBlock, 0) 'ColorIndex=0 (ByBlock)

        Try

            If (ObjIds IsNot Nothing) AndAlso (ObjIds.Count > 0) Then
                Dim DimStyleId As ObjectId

                For Each ObjId As ObjectId In ObjIds  'The Id of the entity we want to modify
                    If ObjId.IsErased = False And ObjId.IsValid = True Then

                        Dim Ent As Entity = trans.GetObject(ObjId, OpenMode.ForWrite, False)

                        If TypeOf Ent Is Dimension Then
                            With CType(Ent, Dimension)
                                .DimTFillClr = NewColor       'Background
                                .DimClrD = NewColor           'Lignes de cote
                                .DimClrE = NewColor           'Lignes d'attache
                                .DimClrT = NewColor           'Texte de cote

                                DimStyleId = .DimensionStyle
                                ' Keeps each style once, so a style shared by many dimensions is
                                ' opened and changed a single time.
                                If Not DimStyleIdColl.Contains(DimStyleId) Then DimStyleIdColl.Add(DimStyleId)

                            End With
                        End If

                    End If

                Next

            End If

            If (DimStyleIdColl IsNot Nothing) AndAlso (DimStyleIdColl.Count > 0) Then

                For Each DimStyleId As ObjectId In DimStyleIdColl
                    With CType(trans.GetObject(DimStyleId, OpenMode.ForWrite), DimStyleTableRecord)
                        .DimTFillClr = NewColor       'Arrière-plan
                        .DimClrD = NewColor           'Lignes de cote
                        .DimClrE = NewColor           'Lignes d'attache
                        .DimClrT = NewColor           'Texte de cote
                    End With

                Next

            End If

            ' Commits dimension and style changes together; on error the Finally disposes the
            ' uncommitted transaction, which rolls everything back.
            trans.Commit()


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("ModDimColor *Error*")

        Finally
            trans.Dispose()
        End Try

    End Sub

    'Color des blocks de dimension
    Private Sub ModDimBlkColor(ByVal ObjIds As ObjectIdCollection)
        Dim Ed As Editor = AcAp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction()

        Dim DimStyleIdColl As New ObjectIdCollection
        Dim DimBlkIdColl As New ObjectIdCollection
        Dim NewColor As Color = Color.FromColorIndex(ColorMethod.ByLayer, 256) 'ColorIndex=256 (ByLayer)

        Try
            'Récupéere l'Id des Styles de Cotes des dimensions sélectionnées
            If (ObjIds IsNot Nothing) AndAlso (ObjIds.Count > 0) Then
                Dim ObjDimensionStyleId As ObjectId
                For Each ObjId As ObjectId In ObjIds  'The Id of the entity we want to modify
                    If ObjId.IsErased = False And ObjId.IsValid = True Then

                        Dim Ent As Entity = Trans.GetObject(ObjId, OpenMode.ForWrite, False)

                        If TypeOf Ent Is Dimension Then
                            With CType(Ent, Dimension)
                                ObjDimensionStyleId = .DimensionStyle
                                If Not DimStyleIdColl.Contains(ObjDimensionStyleId) Then DimStyleIdColl.Add(ObjDimensionStyleId)
                            End With
                        End If

                    End If

                Next
            End If


            'Récupère les Id des blocks de Dimensions
            If (DimStyleIdColl IsNot Nothing) AndAlso (DimStyleIdColl.Count > 0) Then
                Dim DimStyleId As ObjectId
                For Each DimStyleId In DimStyleIdColl
                    Dim DimStyleTabRec As DimStyleTableRecord = Trans.GetObject(DimStyleId, OpenMode.ForWrite)
                    With DimStyleTabRec
                        ' A style on the default arrowhead holds a null id here; null ids are
                        ' collected but skipped later by the IsValid test, so only custom arrow
                        ' blocks are recoloured.
                        If Not DimBlkIdColl.Contains(.Dimldrblk) Then DimBlkIdColl.Add(.Dimldrblk)
                        If Not DimBlkIdColl.Contains(.Dimblk) Then DimBlkIdColl.Add(.Dimblk)
                        If Not DimBlkIdColl.Contains(.Dimblk1) Then DimBlkIdColl.Add(.Dimblk1)
                        If Not DimBlkIdColl.Contains(.Dimblk2) Then DimBlkIdColl.Add(.Dimblk2)

                    End With
                Next


                If DimBlkIdColl.Count > 0 Then

                    Dim BlkTable As BlockTable = Trans.GetObject(Db.BlockTableId,  _
                                                    OpenMode.ForWrite)

                    Dim BlkTableRec As BlockTableRecord
                    Dim ColorArr As New ArrayList
                    Dim Ent As Entity

                    For Each BlkId As ObjectId In DimBlkIdColl
                        ' ObjectId.Null is not valid, so default arrowheads drop out here.
                        If BlkId.IsValid And Not BlkId.IsErased Then
                            BlkTableRec = CType(Trans.GetObject(BlkId, OpenMode.ForWrite, False),  _
                                              BlockTableRecord)

                            ' ColorArr remembers block names already processed, so an arrow block
                            ' named by several styles or properties is recoloured once.
                            If Not ColorArr.Contains(BlkTableRec.Name) Then
                                ' Looks the same record up again by name through the block table;
                                ' its entities are then opened for write.
                                Dim BlkArrowTabRec As BlockTableRecord = Trans.GetObject( _
                                                                      BlkTable(BlkTableRec.Name),  _
                                                                      OpenMode.ForWrite, False)

                                For Each SubEntId As ObjectId In BlkArrowTabRec
                                    Ent = Trans.GetObject(SubEntId, OpenMode.ForWrite, False)
                                    ' Index 256 is ByLayer, so arrowheads take the layer colour of
                                    ' each dimension that uses them.
                                    Ent.ColorIndex = 256
                                Next

                                ColorArr.Add(BlkTableRec.Name)
                            End If

                        End If
                    Next
                End If
            End If

            ' Commits all arrow-block colour changes at once; on error the Finally disposes the
            ' transaction uncommitted, which rolls it back.
            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModDimBlkColor *Error*")

        Finally
            Trans.Dispose()
        End Try

    End Sub


#End Region

#Region "ModHatch"

    Private Sub ModHatch(ByVal LayerName As String, ByVal EraseHatch As Boolean)

    End Sub

    Private Sub ModHatch(ByVal ObjIds As ObjectIdCollection, ByVal LayerName As String, ByVal EraseHatch As Boolean)

    End Sub
#End Region

    ''' <summary>
    ''' Opens a drawing for editing and returns its document, or Nothing when the file does not
    ''' exist, when a document with that name is already open, or when opening fails with an AutoCAD
    ''' exception (an error box is shown then).
    ''' </summary>
    Private Shared Function OpenDwgFile(ByVal DwgName As String) As Document

        Dim DwgDoc As Document = Nothing

        Try

            If System.IO.File.Exists(DwgName) Then

                Dim AcDoc As DocumentCollection = AcAp.DocumentManager
                For Each AcadDoc As Document In AcDoc
                    ' Compared case-insensitively under Option Compare Text; a match leaves the
                    ' Try block at once with Nothing as the result.
                    If AcadDoc.Name = DwgName Then
                        DwgDoc = Nothing
                        Exit Try
                    End If
                Next

                ' The False argument opens the drawing for editing rather than read-only.
                DwgDoc = AcDoc.Open(DwgName, False)


            End If


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Open Dwg File Error :" & vbCrLf & vbCrLf & ex.Message, _
                            "Open Dwg File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DwgDoc = Nothing

        End Try

        'Return current doc
        Return DwgDoc
    End Function

End Class
