' Sets up the active AutoCAD drawing for symbol work and normalizes entities for it. The setup
' functions set system variables, rename or create the SSYM layers, ensure the SSAXE linetype and
' import the SSRefPoint block. Each reports an Autodesk error on the editor and returns False.
' SetComAllEntity, SetComSelEntity and SetSymCleaner send entities through TraitEnt, which resets
' layer, colour, lineweight and polyline width, and recurses into block definitions through
' TraitSubBlock. The shared BlockDefNames list collects definition names during that recursion, so
' callers must clear it before a pass and reprocess it after. Option Compare Text makes the = and
' <> string tests case-insensitive, but StartsWith and ArrayList.Contains keep their own
' case-sensitive rules.
Option Compare Text

Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Public Class CsSymCommun
    ''' <summary>
    ''' Names of block definitions met inside block references during a TraitEnt pass.
    ''' SetComAllEntity and SetSymCleaner clear it first, then open and process each listed
    ''' definition again once every entity has been visited.
    ''' </summary>
    Private Shared BlockDefNames As New ArrayList

    ''' <summary>
    ''' Writes the fixed drawing settings one after another. If one SetSystemVariable throws, the
    ''' remaining variables are skipped and the earlier ones stay set. LUNITS 2 selects decimal
    ''' length units and AUNITS 0 selects decimal degrees.
    ''' </summary>
    Public Shared Function SetComVariables() As Boolean
        Dim e = DocumentManager.MdiActiveDocument.Editor

        Try
            SetSystemVariable("PDMODE", 34)
            SetSystemVariable("PDSIZE", 20)
            SetSystemVariable("TEXTFILL", 1)
            SetSystemVariable("QTEXTMODE", 0)
            SetSystemVariable("MIRRTEXT", 0)
            SetSystemVariable("TEXTQLTY", 50)
            SetSystemVariable("COORDS", 2)
            SetSystemVariable("LUNITS", 2)
            SetSystemVariable("LUPREC", 2)
            SetSystemVariable("AUNITS", 0)
            SetSystemVariable("AUPREC", 2)

            ' Grid, snap and limits take Point2d values and INSBASE takes a Point3d, matching the
            ' types these system variables store.
            SetSystemVariable("GRIDUNIT", New Point2d(10, 10))
            SetSystemVariable("SNAPUNIT", New Point2d(5, 5))
            SetSystemVariable("LIMMIN", New Point2d(0, 0))
            SetSystemVariable("LIMMAX", New Point2d(1000, 1000))

            SetSystemVariable("INSBASE", New Point3d(0, 0, 0))

            SetSystemVariable("LIMCHECK", 0)
            SetSystemVariable("ATTDIA", 1)
            SetSystemVariable("FILEDIA", 1)
            SetSystemVariable("CMDDIA", 1)

            SetSystemVariable("LTSCALE", 100)
            SetSystemVariable("CELTSCALE", 1)
            SetSystemVariable("PSLTSCALE", 0)
            SetComVariables = True

        Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "SetVariables *Error*")
            SetComVariables = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True once every rename and layer set-up has run. The results stored in CurLayer are
    ''' never read.
    ''' </summary>
    Public Shared Function SetComLayers() As Boolean
        Dim e = DocumentManager.MdiActiveDocument.Editor
        Dim CurLayer As Object
        Dim CurColor As Integer

        Try
            '---------------------------------------------------------------------------------------------------------
            Dim OldLayer As String

            'SSPC_... en SSYM_...
            OldLayer = "SSPC_COTE"
            ' The SSPC_ layers are renamed before the SetLayers calls below, so the SSYM_COTE and
            ' SSYM_TEXTE settings are applied after any rename.
            CurLayer = CsLayers.LayerRename(OldLayer, "SSYM_COTE")

            OldLayer = "SSPC_TEXTE"
            CurLayer = CsLayers.LayerRename(OldLayer, "SSYM_TEXTE")

            OldLayer = "SSPC_ATTRIBUT"
            CurLayer = CsLayers.LayerRename(OldLayer, "SSYM_ATTRIBUT")
            '--------------------------------------------------------------------------------------------------------

            Dim ItemLayer As MelviBex.LayerItem

            ItemLayer = New MelviBex.LayerItem
            ItemLayer.LayerName = "SSYM_MARQUES"
            ItemLayer.Freeze = False
            ItemLayer.LayerOn = True
            ItemLayer.Lock = False
            ' Colour index 7 is the white/black colour and index 1, used for SSYM_COTE, is red.
            CurColor = 7
            ItemLayer.ColorIndex = CShort(CurColor)
            ItemLayer.LineType = "Continuous"
            ItemLayer.ColorBitmap = Nothing

            CurLayer = CsLayers.SetLayers(ItemLayer, True)

            ItemLayer = New MelviBex.LayerItem
            ItemLayer.LayerName = "SSYM_REFPOINTS"
            ItemLayer.Freeze = False
            ItemLayer.LayerOn = True
            ItemLayer.Lock = False
            CurColor = 7
            ItemLayer.ColorIndex = CShort(CurColor)
            ItemLayer.LineType = "Continuous"
            ItemLayer.ColorBitmap = Nothing

            CurLayer = CsLayers.SetLayers(ItemLayer, True)

            ItemLayer = New MelviBex.LayerItem
            ItemLayer.LayerName = "SSYM_AXES"
            ItemLayer.Freeze = False
            ItemLayer.LayerOn = True
            ItemLayer.Lock = False
            CurColor = 7
            ItemLayer.ColorIndex = CShort(CurColor)
            ItemLayer.LineType = "Continuous"
            ItemLayer.ColorBitmap = Nothing

            CurLayer = CsLayers.SetLayers(ItemLayer, True)

            ItemLayer = New MelviBex.LayerItem
            ItemLayer.LayerName = "SSYM_COTE"
            ItemLayer.Freeze = False
            ItemLayer.LayerOn = True
            ItemLayer.Lock = False
            CurColor = 1
            ItemLayer.ColorIndex = CShort(CurColor)
            ItemLayer.LineType = "Continuous"
            ItemLayer.ColorBitmap = Nothing

            CurLayer = CsLayers.SetLayers(ItemLayer, True)

            ItemLayer = New MelviBex.LayerItem
            ItemLayer.LayerName = "SSYM_TEXTE"
            ItemLayer.Freeze = False
            ItemLayer.LayerOn = True
            ItemLayer.Lock = False
            CurColor = 7
            ItemLayer.ColorIndex = CShort(CurColor)
            ItemLayer.LineType = "Continuous"
            ItemLayer.ColorBitmap = Nothing

            CurLayer = CsLayers.SetLayers(ItemLayer, True)

            '---------------------------------------------------------------------------------------------------------
            SetComLayers = True

        Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "SetComLayers *Error*")
            SetComLayers = False
        End Try
    End Function

    ''' <summary>
    ''' Loads SSAXE from SELREVEL.lin when the drawing lacks it, otherwise reuses the existing
    ''' record. The layer call runs only when the resulting id is valid.
    ''' </summary>
    Public Shared Function SetComLineType() As Boolean
        Dim e = DocumentManager.MdiActiveDocument.Editor
        Dim LinTypeId As ObjectId
        Try
            If CsLineType.ExistLineType("SSAXE") = False Then
                LinTypeId = CsLineType.LoadLineType("SSAXE", "SELREVEL.lin")
            Else
                LinTypeId = CsLineType.GetLineType("SSAXE")
            End If
            If LinTypeId.IsValid = True Then
                LorbeNia.CsLayers.SetAllEntLayerName("0", "SSAXE")
            End If
            SetComLineType = True
        Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "SetComLineType *Error*")
            SetComLineType = False
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as SetComLineType, but it touches no entity and only reports whether a valid
    ''' SSAXE linetype id was obtained.
    ''' </summary>
    Public Shared Function SetSSAxeLineType() As Boolean
        Dim e = DocumentManager.MdiActiveDocument.Editor
        Dim LinTypeId As ObjectId
        Try
            If CsLineType.ExistLineType("SSAXE") = False Then
                LinTypeId = CsLineType.LoadLineType("SSAXE", "SELREVEL.lin")
            Else
                LinTypeId = CsLineType.GetLineType("SSAXE")
            End If
            SetSSAxeLineType = LinTypeId.IsValid
        Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "SetSSAxeLineType *Error*")
            SetSSAxeLineType = False
        End Try
    End Function
    ''' <summary>
    ''' Fetches the SSRefPoint block from the support root folder. The Regen in Finally runs whether
    ''' or not the fetch threw.
    ''' </summary>
    Public Shared Function SetComBlocks() As Boolean
        Dim e = DocumentManager.MdiActiveDocument.Editor
        Try
            CsBlocks.GetBlockFile(MelviBex.CsFileFolder.GetRacineSupportFolderPath(), "SSRefPoint")
            SetComBlocks = True
        Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "SetComBlocks *Error*")
            SetComBlocks = False
        Finally
            e.Regen()
        End Try
    End Function

    ''' <summary>
    ''' Processes every model-space entity in one transaction. TraitEnt catches its own Autodesk
    ''' errors, so one bad entity is skipped. An Autodesk exception raised outside it, for example
    ''' by GetObject, aborts the transaction and discards every change of the pass.
    ''' </summary>
    Public Shared Sub SetComAllEntity(OptEntity As Boolean, OptRefBlocks As Boolean, OptLineWidth As Boolean, OptPolylignes As Boolean)
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        ' The list is cleared so that names left from an earlier pass, including ones left by
        ' SetComSelEntity, are not reprocessed.
        BlockDefNames.Clear()

        Using tr
            Try
                Dim bt As BlockTable = tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                Dim btr As BlockTableRecord = tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each objid As ObjectId In btr
                    Dim ent As Entity = tr.GetObject(objid, OpenMode.ForWrite, False)
                    TraitEnt(tr, ent, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                Next

                ' After all entities are visited, each collected definition is looked up by name
                ' in the block table and run through TraitSubBlock again with the same options.
                If (BlockDefNames.Count > 0) Then
                    bt = tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                    For Each BlockDefName As String In BlockDefNames
                        Dim SubBlockId As ObjectId = bt(BlockDefName)
                        Dim SubBlock As BlockTableRecord = tr.GetObject(SubBlockId, OpenMode.ForWrite, False)
                        TraitSubBlock(SubBlock, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                    Next
                End If

                tr.Commit()

            Catch Sysex As Autodesk.AutoCAD.Runtime.Exception
                tr.Abort()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Prompts for a selection and applies TraitEnt to each picked entity. A cancelled or empty
    ''' prompt still commits the empty transaction. BlockDefNames is neither cleared nor drained
    ''' here, so names added by TraitEnt remain until the next clearing call.
    ''' </summary>
    Public Shared Sub SetComSelEntity(OptEntity As Boolean, OptRefBlocks As Boolean, OptLineWidth As Boolean, OptPolylignes As Boolean)
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim ed As Editor = DocumentManager.MdiActiveDocument.Editor

        Using tr
            Try
                Dim opts As New PromptSelectionOptions()
                opts.MessageForAdding = "Choix des objets"
                Dim res As PromptSelectionResult = ed.GetSelection(opts)
                If (res.Status = PromptStatus.OK) Then
                    Dim ids As New ObjectIdCollection(res.Value.GetObjectIds())
                    For Each id As ObjectId In ids
                        Dim ent As Entity = tr.GetObject(id, OpenMode.ForWrite, False)
                        TraitEnt(tr, ent, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                    Next
                End If
                tr.Commit()

            Catch Sysex As Autodesk.AutoCAD.Runtime.Exception
                tr.Abort()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Forces the definition's units to millimetres, then applies TraitEnt to every entity inside
    ''' it. Br must already be open for write in the caller's transaction, because Units is set
    ''' before the local transaction starts. The local transaction is nested in the caller's, so its
    ''' changes are kept only when the outer one commits.
    ''' </summary>
    Public Shared Sub TraitSubBlock(Br As BlockTableRecord, OptEntity As Boolean, OptRefBlocks As Boolean, OptLineWidth As Boolean, OptPolylignes As Boolean)
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        'Unites des blocs
        Br.Units = UnitsValue.Millimeters

        Using tr
            Try
                For Each objid As ObjectId In Br
                    Dim ent As Entity = tr.GetObject(objid, OpenMode.ForWrite, False)
                    TraitEnt(tr, ent, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                Next

                tr.Commit()

            Catch Sysex As Autodesk.AutoCAD.Runtime.Exception
                tr.Abort()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies the cleaning rules in a fixed order, so later rules override earlier ones. For
    ''' example, a DBPoint on layer MUR with OptEntity set first goes to layer 0 with ByBlock colour
    ''' 0, then ends on SSYM_MARQUES.
    ''' </summary>
    Private Shared Sub TraitEnt(Trans As Transaction, Ent As Entity, OptEntity As Boolean, OptRefBlocks As Boolean, OptLineWidth As Boolean, OptPolylignes As Boolean)
        Dim e = DocumentManager.MdiActiveDocument.Editor

        Try
            '--------------------------------------------------------------------
            If Ent.Layer.StartsWith("BRIROREN_CHASSIS") = False Then
                If Ent.Layer <> "SSYM_CACHE" Then
                    If OptEntity = True Then
                        Ent.Layer = "0"
                        Ent.ColorIndex = 0
                    End If
                End If

                If TypeOf (Ent) Is Dimension Then
                    ' Index 256 is ByLayer. Dimensions are moved to SSYM_COTE even when they
                    ' sit on SSYM_CACHE or OptEntity is off, but not when they are on a
                    ' BRIROREN_CHASSIS layer.
                    Ent.ColorIndex = 256
                    Ent.Layer = "SSYM_COTE"
                End If
            End If

            '-------------------------------------------------------------------------
            If Ent.Linetype = "SSAXE" Then
                ' This is checked after the layer reset and regardless of the BRIROREN_CHASSIS
                ' prefix, so entities drawn with the SSAXE linetype go to layer 0 unless a
                ' later rule below moves them.
                Ent.Layer = "0"
            End If
            '-------------------------------------------------------------------------
            If OptLineWidth Then
                ' Applied to every entity type when OptLineWidth is set, including entities on the
                ' protected layers.
                Ent.LineWeight = LineWeight.ByLayer
            End If
            '-------------------------------------------------------------------------
            If OptPolylignes Then
                If TypeOf (Ent) Is Polyline Then
                    ' Zeroes the constant width only for lightweight Polyline objects.
                    CType(Ent, Polyline).ConstantWidth = 0.0
                End If
            End If
            '-------------------------------------------------------------------------
            If OptRefBlocks Then
                ' With OptRefBlocks, a nested reference's definition is processed recursively
                ' through TraitSubBlock. Nesting depth therefore follows the block hierarchy, and
                ' a definition used several times is processed each time it is met.
                If TypeOf (Ent) Is BlockReference Then
                    ' Reopens the same entity typed as BlockReference within the current
                    ' transaction, and opens its definition for write, as TraitSubBlock requires.
                    Dim Blk As BlockReference = CType(Trans.GetObject(Ent.ObjectId, OpenMode.ForWrite, False), BlockReference)
                    Dim BlkTr As BlockTableRecord = CType(Trans.GetObject(Blk.BlockTableRecord, OpenMode.ForWrite, False), BlockTableRecord)

                    Dim DynName As String = CsDynBlocks.GetDynBlocName(Blk)
                    ' The comparison is case-insensitive under Option Compare Text. SSRefPoint
                    ' references are only moved to SSYM_REFPOINTS, and their definition is neither
                    ' processed nor recorded.
                    If DynName = "SSRefPoint" Then
                        Ent.Layer = "SSYM_REFPOINTS"
                    Else
                        TraitSubBlock(BlkTr, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                        ' The name is recorded after the recursion returns. Contains compares with
                        ' Equals, so a name differing only in case is added as a separate entry.
                        If BlockDefNames.Contains(DynName) = False Then BlockDefNames.Add(DynName)
                    End If
                End If
            End If
            '--------------------------------------------------------------------------
            If TypeOf Ent Is DBPoint Then
                ' Checked last, so every DBPoint ends on SSYM_MARQUES whatever the earlier rules
                ' set.
                Ent.Layer = "SSYM_MARQUES"
            End If

        Catch e1 As Autodesk.AutoCAD.Runtime.Exception
            e.WriteMessage("" & vbCrLf & "*TraitEnt Error*")
        End Try
    End Sub

    ''' <summary>
    ''' Only block references in the collection are handled, through their definitions. The
    ''' references themselves and any other entity in the collection are left unchanged. A null or
    ''' empty collection commits without changes.
    ''' </summary>
    Public Shared Sub SetSymCleaner(ObjectIdColl As ObjectIdCollection, OptEntity As Boolean, OptRefBlocks As Boolean, OptLineWidth As Boolean, OptPolylignes As Boolean)
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        BlockDefNames.Clear()

        Using tr
            Try
                If ObjectIdColl IsNot Nothing AndAlso ObjectIdColl.Count > 0 Then
                    For Each ObjId As ObjectId In ObjectIdColl
                        Dim ent As Entity = tr.GetObject(ObjId, OpenMode.ForWrite, False)

                        If TypeOf (ent) Is BlockReference Then
                            Dim Blk As BlockReference = CType(tr.GetObject(ent.ObjectId, OpenMode.ForWrite, False), BlockReference)
                            Dim BlkTr As BlockTableRecord = CType(tr.GetObject(Blk.BlockTableRecord, OpenMode.ForWrite, False), BlockTableRecord)

                            ' Sets the definition units here as well as inside TraitSubBlock,
                            ' before the definition's entities are processed.
                            BlkTr.Units = UnitsValue.Millimeters
                            TraitSubBlock(BlkTr, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                        End If
                    Next

                    ' Definitions named by nested references during the loop are processed once
                    ' more, as in SetComAllEntity.
                    If (BlockDefNames.Count > 0) Then
                        Dim Bt As BlockTable = tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                        For Each BlockDefName As String In BlockDefNames
                            Dim SubBlockId As ObjectId = Bt(BlockDefName)
                            Dim SubBlock As BlockTableRecord = tr.GetObject(SubBlockId, OpenMode.ForWrite, False)
                            TraitSubBlock(SubBlock, OptEntity, OptRefBlocks, OptLineWidth, OptPolylignes)
                        Next
                    End If
                End If
                tr.Commit()

            Catch Sysex As Autodesk.AutoCAD.Runtime.Exception
                tr.Abort()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Gives the requested unit to every named block definition whose units are Undefined, and
    ''' returns how many were changed. Names starting with * (model, paper space and anonymous
    ''' blocks) are skipped. SSRefPoint is converted but neither counted nor reported. For example,
    ''' with SSRefPoint and one other block both Undefined, the function returns 1.
    ''' </summary>
    Public Shared Function SetBlockUnit(Unit As Autodesk.AutoCAD.DatabaseServices.UnitsValue, Message As Boolean) As Integer
        Dim NbTrait As Integer
        Dim ed As Editor = DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()

        Using tr
            Try
                Dim Bt As BlockTable = tr.GetObject(db.BlockTableId, OpenMode.ForRead)
                For Each btrId As ObjectId In Bt

                    ' Each record is opened for write even when it turns out to be skipped.
                    Dim btr As BlockTableRecord = tr.GetObject(btrId, OpenMode.ForWrite, False)
                    If btr.Name.StartsWith("*") = False Then
                        If btr.Units = UnitsValue.Undefined Then
                            btr.Units = Unit
                            If btr.Name <> "SSRefPoint" Then
                                NbTrait += 1
                                If Message Then
                                    ed.WriteMessage(vbLf & "Bloc Name : " & btr.Name & " New Bloc Unit = " & btr.Units.ToString & vbLf)
                                End If
                            End If
                        End If
                    End If
                Next
                tr.Commit()
            Catch SysExept As Autodesk.AutoCAD.Runtime.Exception
                ' On an Autodesk error the transaction is aborted and the count gathered so far is
                ' still returned.
                ed.WriteMessage("Error SetBlocksUnit")
                tr.Abort()
            End Try
        End Using
        Return NbTrait
    End Function

End Class
