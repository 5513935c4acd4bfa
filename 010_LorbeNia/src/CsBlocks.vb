' Provides AutoCAD block utilities: commands that preview, inspect and list blocks, plus shared
' helpers that build block definitions from entities, find blocks by name or reference, explode
' references, and import or redefine definitions from external DWG files. Most helpers take the
' working database and run their own transaction, reporting failures by message or return value.
' External-file helpers read a side Database (through GetDatabaseFromFile or ReadDwgFile), copy
' into the host with Insert or WblockCloneObjects, then call RecordGraphicsModified on the
' affected references so they redraw. Option Compare Text makes string = and <> comparisons here
' case-insensitive; StartsWith and EndsWith calls are not affected by it.
Option Compare Text

Imports System.Linq
Imports System.Text
Imports System.IO
Imports System.Windows.Forms
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports System.Runtime.InteropServices
Imports MelviBex

''' <summary>
''' Declares no fields, so calls share no state; each method gets the active document or working
''' database when it runs.
''' </summary>
Public Class CsBlocks

    ''' <summary>
    ''' acedCommand takes its arguments as pairs of type code and value, ending with a terminator
    ''' code. This signature fixes the shape at one command string, one argument string and the
    ''' terminator, so it can send only a single-argument command.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedCommand", CallingConvention:=CallingConvention.Cdecl, CharSet:=CharSet.Unicode)> Private Shared Function acedCommand(ByVal type1 As Integer, ByVal command As String, ByVal type2 As Integer, ByVal blockName As String, ByVal [end] As Integer) As Integer
    End Function


    ''' <summary>
    ''' SSBlkPreview asks for a block name and writes that definition's preview icon to a bitmap
    ''' file, creating the icon first when the record has none.
    ''' </summary>
    <CommandMethod("SSBlkPreview")> _
    Public Shared Sub BlkPreview()
        ' Result-type codes for acedCommand: RTSTR marks the next argument as a string, and RTNONE
        ' ends the argument list.
        Const RTSTR As Integer = 5005
        Const RTNONE As Integer = 5000
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim db As Database = doc.Database
        Dim ed As Editor = doc.Editor

        Dim pso As New PromptStringOptions(vbLf & "Enter block name: ")
        ' The typed text serves as both the block table key and the output file name.
        Dim psr As PromptResult = ed.GetString(pso)

        If psr.Status = PromptStatus.OK Then
            Using tr As Transaction = db.TransactionManager.StartTransaction()
                Dim bt As BlockTable = TryCast(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)

                ' Exit Sub inside the Using still disposes the transaction, and because it was
                ' never committed it is aborted; nothing was changed at this point.
                If Not bt.Has(psr.StringResult) Then
                    ed.WriteMessage(vbLf & "No block with name " + psr.StringResult)
                    Exit Sub
                End If

                Dim btr As BlockTableRecord = TryCast(tr.GetObject(bt(psr.StringResult), OpenMode.ForRead), BlockTableRecord)

                ' When the definition has no stored icon, the BLOCKICON command is sent for that
                ' block name so an icon exists before the save below.
                If btr.PreviewIcon Is Nothing Then
                    acedCommand(RTSTR, "BLOCKICON", RTSTR, psr.StringResult, RTNONE)
                End If
                ' The file goes to a fixed folder and is named after the block, so block DOOR is
                ' written as c:\Temp\DOOR.bmp.
                btr.PreviewIcon.Save("c:\Temp\" + psr.StringResult + ".bmp")
                tr.Commit()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' SSUBBLK edits the definition behind one picked reference, not the reference itself. Every
    ''' insert of that block therefore shows the result: nested SSRefPoint references go to layer
    ''' SSYM_REFPOINTS, all other entities go to layer 0, and both get ByBlock color. Their type
    ''' names and the nested point positions are printed.
    ''' </summary>
    <CommandMethod("SSUBBLK")> Public Sub GetBlkSubEnt()

        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim DbObectId As ObjectId
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' The transaction is created before Try so that the Catch can abort it and the Finally can
        ' dispose it.
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
            DbObectId = CsGetEntity.SelectBlock("Sélectionnez un Bloc", "")
            ' Work is done only for a live id whose owner is not erased either; otherwise the
            ' empty transaction is committed with no change.
            If DbObectId.IsValid And DbObectId.IsErased = False And DbObectId.IsEffectivelyErased = False Then
                Dim BlkRef As BlockReference = Tr.GetObject(DbObectId, OpenMode.ForRead, False)
                Dim Ent As Entity = Tr.GetObject(DbObectId, OpenMode.ForRead, False)
                Dim Btr As BlockTableRecord = Tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False)
                ' The loop walks the shared BlockTableRecord, so the layer and color changes below
                ' apply to the definition used by every reference of this block.
                For Each DbObectId In Btr
                    ' Each entity is opened for write because its layer and color may be set.
                    ' Setting Layer to a name that does not exist in the drawing throws an AutoCAD
                    ' exception, which lands in the Catch and aborts every change.
                    Dim obj As Entity = Tr.GetObject(DbObectId, OpenMode.ForWrite, False)
                    If TypeOf (obj) Is BlockReference Then
                        Dim BlkRef2 As BlockReference = Tr.GetObject(DbObectId, OpenMode.ForWrite, False)
                        Dim Btr2 As BlockTableRecord = Tr.GetObject(BlkRef2.BlockTableRecord, OpenMode.ForWrite, False)
                        ' Because of Option Compare Text, this test matches SSRefPoint in any
                        ' letter case.
                        If Btr2.Name = "SSRefPoint" Then
                            obj.Layer = "SSYM_REFPOINTS"
                            ' Color index 0 is ByBlock, so the nested point takes its color from
                            ' the outer reference.
                            obj.ColorIndex = 0
                            ' Position here is expressed in the coordinates of the containing
                            ' definition, relative to its base point, not in world coordinates.
                            Dim Pt As Point3d = BlkRef2.Position
                            Pt.DistanceTo(CsGetEntity.PikedPoint)

                            Edt.WriteMessage(vbCrLf + Btr2.Name + " : " + Pt.X.ToString + " " + Pt.Y.ToString + " " + Pt.Z.ToString)
                        End If
                    Else
                        ' Prints the managed class name of each plain entity, for example Line or
                        ' Circle, before moving it to layer 0.
                        Edt.WriteMessage(vbCrLf + obj.[GetType]().Name)
                        obj.Layer = "0"
                        obj.ColorIndex = 0 'ByBlock
                    End If
                Next DbObectId
            End If
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetBlkSubEnt Error" + vbCrLf + exx.Message, "GetBlkSubEnt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
        Finally
            Tr.Dispose()
            ' Regen runs after either commit or abort, so the display reflects the edited
            ' definition.
            Edt.Regen()
        End Try
    End Sub

    ''' <summary>
    ''' SSLSTBLOCKS prints name, position and handle for each block reference found directly in
    ''' model space. References in layouts or nested inside other blocks are not visited.
    ''' </summary>
    <CommandMethod("SSLSTBLOCKS")> Public Sub ListBlocs()
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            Dim Btr As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            Dim ObjId As ObjectId
            For Each ObjId In Btr
                Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                If TypeOf (Ent) Is BlockReference Then
                    Dim BlockName As String
                    Dim Blk As BlockReference = Ent
                    Dim BlkBtr As BlockTableRecord = Tr.GetObject(Blk.BlockTableRecord, OpenMode.ForRead, False)
                    ' Names beginning with *U are anonymous records, which AutoCAD creates for
                    ' dynamic references with changed properties. The name printed is then the
                    ' dynamic definition's name, so a reference on *U12 built from DOOR prints
                    ' DOOR.
                    If Left(BlkBtr.Name, 2) = "*U" Then
                        Dim BtrId As ObjectId = Blk.DynamicBlockTableRecord
                        BlockName = Left(BlkBtr.Name, Len(BlkBtr.Name) - 1)
                        BlockName = CType(Tr.GetObject(BtrId, OpenMode.ForRead, False), BlockTableRecord).Name
                    Else
                        BlockName = BlkBtr.Name
                    End If
                    ' Handle.Value is a long, so the handle prints in decimal rather than in the
                    ' hexadecimal form that Handle.ToString gives.
                    Edt.WriteMessage(vbCrLf & "Bloc Name : " + BlockName + vbCrLf & _
                                     "Bloc Position : (" + Blk.Position.X.ToString + "," + Blk.Position.Y.ToString + "," + Blk.Position.Z.ToString + vbCrLf & _
                                     "Bloc Id : " + Blk.ObjectId.Handle.Value.ToString + vbCrLf)

                End If
            Next ObjId
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error ListBlocs")
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' SSLSTREFBLOCKS prints each named block definition and, under it, the DXF name of each of its
    ''' entities. For 2D Solid entities it also prints the transparency alpha byte.
    ''' </summary>
    <CommandMethod("SSLSTREFBLOCKS")> Public Sub ListRefBlocs()
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            For Each Id As ObjectId In Bt
                Dim Btr As BlockTableRecord = Tr.GetObject(Id, OpenMode.ForWrite, False)
                ' Skips model space, layouts and anonymous records. Entities are opened for read
                ' here, since only their class name and transparency are read.
                If Not Btr.Name.StartsWith("*") Then
                    Edt.WriteMessage(vbCrLf & "Bloc Name : " + Btr.Name)
                    For Each BId As ObjectId In Btr
                        ' Erased entities can still be listed in a record; they are skipped here
                        ' along with invalid ids.
                        If Not BId.IsErased And BId.IsValid Then
                            Dim Ent As Entity = Tr.GetObject(BId, OpenMode.ForRead, False)
                            ' DxfName gives the DXF entity name, such as LINE or INSERT, rather
                            ' than the .NET class name.
                            Edt.WriteMessage(vbCrLf & "Entity Name : " + Ent.GetRXClass.DxfName)
                            If TypeOf Ent Is Solid Then
                                Edt.WriteMessage(vbCrLf & "Solid Transparency (Byte) : " + Ent.Transparency.Alpha.ToString)
                            End If
                        End If
                    Next
                End If
            Next
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error ListRefBlocs")
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
        ' Regen is called after the transaction has ended, whether it committed or aborted.
        Edt.Regen()
    End Sub

    ''' <summary>
    ''' Keeps only the Entity objects and passes their ids to the id-collection overload, with
    ''' millimetre units and empty comments. An object not in a database has ObjectId.Null, which
    ''' that overload skips as invalid. An empty collection makes this function return the default
    ''' id, ObjectId.Null.
    ''' </summary>
    Public Shared Function CreateBlockSym(ByVal DBObjetColl As DBObjectCollection, ByVal BlockName As String, ByVal sPoint1 As Point3d) As Autodesk.AutoCAD.DatabaseServices.ObjectId
        Dim ObjIdCol As New ObjectIdCollection
        If DBObjetColl.Count > 0 Then
            Dim ThObj As DBObject
            For Each ThObj In DBObjetColl
                If TypeOf ThObj Is Entity Then
                    ObjIdCol.Add(ThObj.ObjectId)
                End If
            Next
            Return CreateBlockSym(ObjIdCol, BlockName, sPoint1)
        End If
    End Function

    ''' <summary>
    ''' Creates a new definition named BlockName from copies of the given entities, moved so that
    ''' sPoint1 becomes the block's base at the origin, and returns its id. It returns ObjectId.Null
    ''' when the name already exists, when the collection or name is empty, or on any exception.
    ''' Returning from inside the Try skips Commit, so the Finally dispose rolls everything back.
    ''' </summary>
    Public Shared Function CreateBlockSym(ByVal ObjIdColl As ObjectIdCollection, ByVal BlockName As String, ByVal sPoint1 As Point3d, Optional ByVal Units As UnitsValue = Autodesk.AutoCAD.DatabaseServices.UnitsValue.Millimeters, Optional ByVal Comments As String = "") As Autodesk.AutoCAD.DatabaseServices.ObjectId
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase

        ' And evaluates both sides. When this test fails, the function ends without assigning a
        ' result and returns the default ObjectId.Null.
        If ObjIdColl.Count > 0 And BlockName <> "" Then
            Dim Tr As Transaction = Db.TransactionManager.StartTransaction
            Try
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                If Bt.Has(BlockName) Then
                    Return ObjectId.Null
                Else
                    Dim Btr As New BlockTableRecord
                    Btr.Name = BlockName
                    Btr.Units = Units
                    Btr.Comments = Comments
                    Dim SpaceBtr As BlockTableRecord = Btr
                    ' Assigning to the function name sets the result returned when the function
                    ' ends normally after Commit.
                    CreateBlockSym = Bt.Add(SpaceBtr)
                    Tr.AddNewlyCreatedDBObject(SpaceBtr, True)

                    Dim sPoint2 As New Point3d(0, 0, 0)
                    ' The displacement is the vector from sPoint1 to the origin. With sPoint1 at
                    ' (100,50,0), a source point at (110,60,0) ends up at (10,10,0) inside the
                    ' block.
                    Dim mat As Matrix3d = Matrix3d.Displacement(sPoint1.GetVectorTo(sPoint2))

                    For Each ObjId As ObjectId In ObjIdColl
                        If ObjId.IsValid And Not ObjId.IsErased Then
                            ' Clone makes a copy that is not yet in the database; the source
                            ' entity stays in its own space with its own properties.
                            Dim NewDbObj As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite).Clone
                            NewDbObj.TransformBy(mat)
                            NewDbObj.ColorIndex = 0 'ByBlock
                            NewDbObj.Layer = "0"
                            ' DBPoint copies go to layer SSYM_MARQUES instead of 0. That layer
                            ' must exist in the drawing, or setting it throws and the Catch
                            ' returns ObjectId.Null.
                            If TypeOf NewDbObj Is DBPoint Then NewDbObj.Layer = "SSYM_MARQUES"
                            SpaceBtr.AppendEntity(NewDbObj)
                            Tr.AddNewlyCreatedDBObject(NewDbObj, True)
                        End If
                    Next
                End If
                Tr.Commit()
            Catch
                Edt.WriteMessage("*Error CreateBlock*")
                Return ObjectId.Null
            Finally
                Tr.Dispose()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Builds a definition the same way as CreateBlockSym, with the same base-point shift and the
    ''' same Null returns. It copies every id in the collection, keeps each copy's layer, sets no
    ''' units or comments, and applies ByBlock color only when EntColorByBlock is True.
    ''' </summary>
    Public Shared Function CreateBlock(ByVal ObjIdColl As ObjectIdCollection, ByVal BlockName As String, ByVal sPoint1 As Point3d, ByVal EntColorByBlock As Boolean) As Autodesk.AutoCAD.DatabaseServices.ObjectId
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase

        If ObjIdColl.Count > 0 And BlockName <> "" Then
            Dim Tr As Transaction = Db.TransactionManager.StartTransaction
            Try
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                If Bt.Has(BlockName) Then
                    Return ObjectId.Null
                Else
                    Dim Btr As New BlockTableRecord
                    Btr.Name = BlockName
                    Dim SpaceBtr As BlockTableRecord = Btr
                    CreateBlock = Bt.Add(SpaceBtr)
                    Tr.AddNewlyCreatedDBObject(SpaceBtr, True)

                    Dim sPoint2 As New Point3d(0, 0, 0)
                    Dim mat As Matrix3d = Matrix3d.Displacement(sPoint1.GetVectorTo(sPoint2))

                    For Each ObjId As ObjectId In ObjIdColl
                        Dim NewDbObjLine As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite).Clone
                        NewDbObjLine.TransformBy(mat)
                        If EntColorByBlock Then NewDbObjLine.ColorIndex = 0 'ByBlock
                        SpaceBtr.AppendEntity(NewDbObjLine)
                        Tr.AddNewlyCreatedDBObject(NewDbObjLine, True)
                    Next
                End If
                Tr.Commit()
            Catch
                Edt.WriteMessage("*Error CreateBlock*")
                Return ObjectId.Null
            Finally
                Tr.Dispose()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Retourne la liste des Définitions de blocs contenu dans le fichier ACAD donnée
    ''' </summary>
    ''' <param name="DwgFileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetListBlocExt(ByVal DwgFileName As String) As BlockDefinitionColl
        ' Builds one BlockDefinitionItem per named definition in the file. A missing or unreadable
        ' file gives an empty list. An AutoCAD exception during the scan keeps the items gathered
        ' so far, so the caller always gets a list object.
        Dim BlkList As New BlockDefinitionColl
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        'Si le nom de fichier ne contient pas l'extension alors on la rajoute
        If Not DwgFileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then DwgFileName = DwgFileName + ".dwg"
        ' The existence check runs after the extension is added, so a bare name such as Plans is
        ' tested as Plans.dwg relative to the process's current directory.
        If File.Exists(DwgFileName) Then
            Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
            'Une copy de la base redefinie par la source est créee
            Dim DbSource As Database = GetDatabaseFromFile(DwgFileName)
            ' GetDatabaseFromFile returns Nothing when the read fails, which here yields an empty
            ' list.
            If DbSource IsNot Nothing Then
                Try
                    Using Tr As Transaction = DbSource.TransactionManager.StartTransaction
                        Dim infoFile As System.IO.FileInfo = New IO.FileInfo(DwgFileName)
                        Dim BlockTable As BlockTable = Tr.GetObject(DbSource.BlockTableId, OpenMode.ForRead)
                        For Each olId As ObjectId In BlockTable
                            Dim bltdef As BlockTableRecord = Tr.GetObject(olId, OpenMode.ForRead, False)
                            ' Skips records whose names start with *, which covers model space,
                            ' paper space layouts and anonymous blocks.
                            If Not (bltdef.Name.StartsWith("*")) Then
                                Dim blkEnt As New BlockDefinitionItem
                                blkEnt.DwgFileName = DwgFileName
                                blkEnt.BlockName = bltdef.Name
                                blkEnt.IsDynamic = bltdef.IsDynamicBlock
                                blkEnt.PreviewIcon = bltdef.PreviewIcon
                                ' HasPreviewIcon is copied next to the icon so callers can tell
                                ' whether an icon was stored.
                                blkEnt.AsPreviewIcon = bltdef.HasPreviewIcon
                                blkEnt.DwgFileInfo = infoFile
                                BlkList.Add(blkEnt)
                            End If
                        Next
                        Tr.Commit()
                    End Using
                Catch exx As Autodesk.AutoCAD.Runtime.Exception
                    Edt.WriteMessage("GetListBlocExt *Error*")
                Finally
                    ' The side database is disposed in Finally, so it is released whether or not
                    ' the scan threw.
                    DbSource.Dispose()
                End Try
            End If
        End If
        Return BlkList
    End Function

    ''' <summary>
    ''' Makes a block available in the current drawing and returns its name, or an empty string when
    ''' the file or block cannot be found. With an empty BlockName the whole DWG is inserted as a
    ''' block named after the file; otherwise only that named definition is copied from the file.
    ''' </summary>
    Public Shared Function GetBlocExt(ByVal FilePath As String, ByVal DwgFileName As String, ByVal BlockName As String, ByVal FileNoFoundMessage As Boolean) As String
        'Si le nom de fichier ne contient pas l'extension alors on la rajoute
        Dim BlocName As String = String.Empty
        If Not DwgFileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then DwgFileName = DwgFileName + ".dwg"
        'On compose le nom complets du fichier
        Dim DwgFilePath As String = Path.Combine(FilePath, DwgFileName)
        'Si le fichier n'est pas dans l'emplacement alors c'est peut-etre dans les dossiers support
        If Not File.Exists(DwgFilePath) Then
            Try
                ' When the file is not at FilePath, AutoCAD's file search is tried instead.
                ' FindFile throws when it finds nothing, and the Catch then shows a message only
                ' if FileNoFoundMessage is True, and returns an empty name.
                DwgFilePath = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.Current.FindFile(DwgFileName, Core.Application.DocumentManager.MdiActiveDocument.Database, Autodesk.AutoCAD.DatabaseServices.FindFileHint.Default)
            Catch
                If FileNoFoundMessage = True Then MessageBox.Show("GetBlocExt Error : " + vbCrLf + vbCrLf + "Le Fichier <" + DwgFilePath + "> est introuvable !." + vbCrLf + "Contrôler les Dossiers Support.", "File No Found Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                BlocName = String.Empty
                Return BlocName
            End Try
        End If
        If File.Exists(DwgFilePath) Then
            If BlockName = "" Then
                ' GetBlockFile names the inserted block after the file, so C:\Lib\Door.dwg creates
                ' block Door. The name returned below is derived the same way.
                Dim ObjectIdB As ObjectId = GetBlockFile(System.IO.Path.GetDirectoryName(DwgFilePath), System.IO.Path.GetFileName(DwgFileName))
                If ObjectIdB.IsValid And ObjectIdB.IsErased = False Then
                    BlocName = System.IO.Path.GetFileNameWithoutExtension(DwgFilePath)
                Else
                    BlocName = String.Empty
                End If
            Else
                ' A True result means the named definition was cloned from the file into the
                ' working database, replacing any definition of the same name.
                Dim BlkIsCopy As Boolean = GetInterneBlock(DwgFilePath, BlockName)
                If BlkIsCopy = True Then
                    BlocName = BlockName
                Else
                    BlocName = String.Empty
                End If
            End If
        End If
        Return BlocName
    End Function

    ''' <summary>
    ''' Copies one named definition from a DWG file into the working database and reports success.
    ''' It returns False when the file cannot be read. It also returns False when an AutoCAD
    ''' exception occurs, for example when BlockName is not in the file's block table, and shows
    ''' that exception's message.
    ''' </summary>
    Private Shared Function GetInterneBlock(ByVal DwgName As String, ByVal BlockName As String) As Boolean
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        'Une copy de la base redefinie par la source est créee
        Dim DbSource As Database = GetDatabaseFromFile(DwgName)
        If DbSource Is Nothing Then Return False
        Dim ObjIds As New ObjectIdCollection
        Dim Tr As Transaction = DbSource.TransactionManager.StartTransaction
        ' The block table is opened before the Try, so a failure here is not handled by the Catch
        ' below.
        Dim BlockTable As BlockTable = Tr.GetObject(DbSource.BlockTableId, OpenMode.ForRead)
        Try
            ObjIds.Add(BlockTable.Item(BlockName))
            ' The source transaction is committed and disposed before cloning. The IsDisposed
            ' check in the Catch keeps Abort from being called on it again.
            Tr.Commit()
            Tr.Dispose()
            Dim IdMap As New IdMapping
            ' DuplicateRecordCloning.Replace overwrites a target definition of the same name.
            ' Cloning into Db.BlockTableId places the record in the host block table.
            DbSource.WblockCloneObjects(ObjIds, Db.BlockTableId, IdMap, DuplicateRecordCloning.Replace, False)
            Return True
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetBlocExt Error" + vbCrLf + exx.Message, "GetBlocExt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If Not Tr.IsDisposed Then Tr.Abort()
            Return False
        Finally
            Tr.Dispose()
            DbSource.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Explose le bloc donnée en entrée dans le Layer spécifier en entrée
    ''' RefBlock : Block a exploser
    ''' LayerName : Nouveau Layer du bloc explosé
    ''' EraseBlock : If True efface le Bloc | If False le conserve
    ''' </summary>
    ''' <param name="RefBlock"></param>
    ''' <param name="LayerName"></param>
    ''' <param name="EraseBlock"></param>
    ''' <returns></returns>
    Public Shared Function ExplodeBlock(ByVal RefBlock As BlockReference, ByVal LayerName As String, ByVal EraseBlock As Boolean) As Boolean
        ' Explodes the reference one level into new in-memory entities and appends them to model
        ' space, whatever space the reference sits in. It returns True after commit. On an AutoCAD
        ' exception it shows a message and returns False, the default Boolean.
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim Ents As New DBObjectCollection
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            ' Opened for write because the exploded entities are appended to model space.
            Dim Btr As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            ' Explode does not modify RefBlock. It fills Ents with new objects that are not in the
            ' database yet, and nested references stay references.
            RefBlock.Explode(Ents)
            For Each Obj As Autodesk.AutoCAD.DatabaseServices.DBObject In Ents
                If TypeOf Obj Is Entity Then
                    Dim Ent As Entity = Obj
                    Ent.Layer = LayerName 'Remplacer le Layer du Bloc par le Layer Choisie 
                    ' With Option Compare Text, this matches ByBlock in any letter case.
                    If Ent.Linetype = "ByBlock" Then Ent.Linetype = "ByLayer" 'Definir l'attribut Lintype "Byblock" par "Bylayer"
                    ' Color 0 (ByBlock) becomes 256 (ByLayer), so exploded parts take the color of
                    ' LayerName instead of relying on a parent block.
                    If Ent.ColorIndex = 0 Then Ent.ColorIndex = 256
                    Btr.AppendEntity(Ent)
                    Tr.AddNewlyCreatedDBObject(Ent, True)
                End If
            Next
            ' Erase requires RefBlock to be open for write; it was opened by the caller, not
            ' through Tr.
            If EraseBlock Then RefBlock.Erase()
            Tr.Commit()
            Return True
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'explosion d'un Bloc !." + vbCrLf + exx.Message, "Explode", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Retourne l'identifiat d'un bloc passer en paramétre
    ''' </summary>
    ''' <param name="BlockName"></param>
    ''' <returns></returns>
    Public Shared Function GetBlockId(ByVal BlockName As String) As ObjectId
        ' Scans the named definitions in order and stops at the first name equal to BlockName. The
        ' match is case-insensitive under Option Compare Text, and an unknown name leaves
        ' ObjectId.Null.
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim ObjId As ObjectId = ObjectId.Null
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
            For Each Id As ObjectId In Bt
                Dim Btr As BlockTableRecord = Tr.GetObject(Id, OpenMode.ForWrite, False)
                If Not Btr.Name.StartsWith("*") Then
                    If Btr.Name = BlockName Then
                        ObjId = Btr.ObjectId
                        Exit For
                    End If
                End If
            Next
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error GetBlockId")
        Finally
            Tr.Dispose()
        End Try
        Return ObjId
    End Function

    ''' <summary>
    ''' Retourne sous forme de chaine de caracteres le nom du bloc pour 1 l'Objet BlockId
    ''' </summary>
    ''' <param name="BlockId"></param>
    ''' <returns></returns>
    Public Shared Function GetBlockName(ByVal BlockId As ObjectId) As String
        ' For the id of a block reference, returns the definition name, taken from
        ' DynamicBlockTableRecord when IsDynamicBlock is set. An invalid id, a non-reference
        ' entity or an AutoCAD exception gives an empty string.
        Dim BlkName As String = String.Empty
        If BlockId.IsValid Then
            Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
            Using tr As Transaction = Db.TransactionManager.StartTransaction
                Try
                    Dim BlkEnt As Entity = tr.GetObject(BlockId, OpenMode.ForRead, False)
                    If TypeOf BlkEnt Is BlockReference Then
                        Dim BlkRef As BlockReference = BlkEnt
                        Dim Btr As BlockTableRecord = Nothing
                        If BlkRef.IsDynamicBlock = True Or BlkRef.Name.StartsWith("`*U", StringComparison.InvariantCultureIgnoreCase) Then
                            Btr = TryCast(tr.GetObject(BlkRef.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord)
                        Else
                            Btr = TryCast(tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead), BlockTableRecord)
                        End If
                        BlkName = Btr.Name
                    End If
                Catch exx As Autodesk.AutoCAD.Runtime.Exception
                    Edt.WriteMessage("Error GetBlockName")
                End Try
            End Using
        End If
        Return BlkName
    End Function

    ''' <summary>
    ''' Vérifie dans la base autocad si la définition de bloc donnée est présente
    ''' </summary>
    ''' <param name="BlocName"></param>
    ''' <returns></returns>
    Public Shared Function ExistBlockDefinition(ByVal BlocName As String) As Boolean
        ' Res starts as False and keeps that value when the lookup raises an AutoCAD exception, so
        ' errors read as "not present".
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim Res As Boolean
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            Res = Bt.Has(BlocName)
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
        Return Res
    End Function

    ''' <summary>
    ''' Collects the ids of every block reference directly in model space, without filtering. On an
    ''' AutoCAD exception it returns the ids gathered up to that point.
    ''' </summary>
    Public Shared Function ListBlocks() As ObjectIdCollection
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim ObjList As New ObjectIdCollection
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
            Dim Btr As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            For Each ObjId As ObjectId In Btr
                Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                If TypeOf (Ent) Is BlockReference Then
                    Dim BlockRef As BlockReference = Ent
                    ObjList.Add(Ent.Id)
                End If
            Next
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error ListEntities")
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
        Return ObjList
    End Function

    ''' <summary>
    ''' Retourne la listes des legendes contenus dans le dessin courant sous forme d'une collection d'identifiant ObjectIdCollection
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListBlocks(ByVal BlockNameFilter As String, ByVal DynamicBlockFilter As Boolean) As ObjectIdCollection
        ' Collects the model-space references whose resolved block name equals BlockNameFilter in
        ' any case, keeping only dynamic references when DynamicBlockFilter is True.
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim ObjList As New ObjectIdCollection
        Dim FlagAlert As Boolean
        Try

            ' Using Tr disposes the transaction at the end; if an exception skips Commit, the
            ' dispose aborts it.
            Using Tr
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
                Dim Btr As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)
                For Each ObjId As ObjectId In Btr
                    Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                    If TypeOf (Ent) Is BlockReference Then
                        Dim BlockRef As BlockReference = Ent
                        ' The definition id is converted with ConvertToRedirectedId. An invalid or
                        ' erased result raises the database alert instead of a name test.
                        Dim BtrId As ObjectId = BlockRef.BlockTableRecord.ConvertToRedirectedId
                        If BtrId.IsValid And BtrId.IsErased = False Then
                            Dim BlkBtr As BlockTableRecord = Tr.GetObject(BtrId, OpenMode.ForRead, False)
                            Dim BlockName As String
                            ' For an anonymous *U record, the effective name comes from the
                            ' dynamic definition. A reference on *U7 built from VALVE is therefore
                            ' compared as VALVE.
                            If Left(BlkBtr.Name, 2) = "*U" Then
                                Dim BtrDynId As ObjectId = BlockRef.DynamicBlockTableRecord
                                BlockName = Left(BlkBtr.Name, Len(BlkBtr.Name) - 1)
                                BlockName = CType(Tr.GetObject(BtrDynId, OpenMode.ForRead, False), BlockTableRecord).Name
                            Else
                                BlockName = BlkBtr.Name
                            End If
                            If BlockName = BlockNameFilter Then
                                If DynamicBlockFilter Then
                                    ' With the dynamic filter on, a static reference of the same
                                    ' name is left out.
                                    If BlockRef.IsDynamicBlock Then ObjList.Add(Ent.Id)
                                Else
                                    ObjList.Add(Ent.Id)
                                End If
                            End If
                        Else
                            ' FlagAlert limits the damaged-database message to one display per
                            ' call, however many references trigger it.
                            If FlagAlert = False Then
                                MessageBox.Show("Une erreur c'est produite lors de l'extraction des définitions de blocs !." + vbCrLf + "Il est conseillé de fermer ce dessin, et d'exécuter une récupétation du dessin afin de résoudre le problème.", "Erreur dans la base Autocad", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                FlagAlert = True
                            End If

                        End If
                    End If
                Next
                Tr.Commit()
            End Using
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("*Error* ListBlocks")
        End Try
        Return ObjList
    End Function

    ''' <summary>
    ''' Applies the same name and dynamic filters as ListBlocks, but to the objects the user selects
    ''' through CsGetEntity.GetSelection instead of to model space. Selected objects that are not
    ''' block references are ignored.
    ''' </summary>
    Public Overloads Shared Function ListBlocksSelected(ByVal BlockNameFilter As String, ByVal DynamicBlockFilter As Boolean) As ObjectIdCollection
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim ObjList As New ObjectIdCollection
        Dim FlagAlert As Boolean
        Try
            Dim SelObjIdColl As New ObjectIdCollection
            SelObjIdColl = CsGetEntity.GetSelection(vbCrLf + "Sélectionnez des Objets : ")
            For Each ObjId As ObjectId In SelObjIdColl
                Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                If TypeOf (Ent) Is BlockReference Then
                    Dim BlockRef As BlockReference = Ent
                    Dim BtrId As ObjectId = BlockRef.BlockTableRecord
                    Dim BtrIdRdr As ObjectId = BtrId.ConvertToRedirectedId()
                    If BtrIdRdr.IsValid And BtrIdRdr.IsErased = False Then
                        Dim BlkBtr As BlockTableRecord = Tr.GetObject(BtrIdRdr, OpenMode.ForRead, False)
                        Dim BlockName As String
                        If Left(BlkBtr.Name, 2) = "*U" Then
                            Dim ObjectDynId As ObjectId = BlockRef.DynamicBlockTableRecord
                            BlockName = Left(BlkBtr.Name, Len(BlkBtr.Name) - 1)
                            BlockName = CType(Tr.GetObject(ObjectDynId, OpenMode.ForRead, False), BlockTableRecord).Name
                        Else
                            BlockName = BlkBtr.Name
                        End If
                        If BlockName = BlockNameFilter Then
                            If DynamicBlockFilter Then
                                If BlockRef.IsDynamicBlock Then ObjList.Add(Ent.Id)
                            Else
                                ObjList.Add(Ent.Id)
                            End If
                        End If
                    Else
                        If FlagAlert = False Then
                            MessageBox.Show("Une erreur c'est produite lors de l'extraction des définitions de blocs !." + vbCrLf + "Il est conseillé de fermer ce dessin, et d'exécuter une récupétation du dessin afin de résoudre le problème.", "Erreur dans la base Autocad", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            FlagAlert = True
                        End If
                    End If
                End If
            Next
            ' On an AutoCAD exception the Catch aborts, and the ids collected before the failure
            ' are still returned.
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error ListEntities")
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
        Return ObjList
    End Function

    ''' <summary>
    ''' Retourne le nom du bloc
    ''' </summary>
    ''' <param name="tr"></param>
    ''' <param name="bref"></param>
    ''' <returns></returns>
    Public Shared Function GetEffectiveName(ByVal tr As Transaction, ByVal bref As BlockReference) As [String]
        ' Relies on the caller's transaction, which must still be active. A dynamic reference is
        ' named after its DynamicBlockTableRecord; otherwise the reference's own record is used.
        Dim btr As BlockTableRecord = Nothing
        If bref.IsDynamicBlock = True Or bref.Name.StartsWith("`*U", StringComparison.InvariantCultureIgnoreCase) Then
            btr = TryCast(tr.GetObject(bref.DynamicBlockTableRecord, OpenMode.ForRead), BlockTableRecord)
        Else
            btr = TryCast(tr.GetObject(bref.BlockTableRecord, OpenMode.ForRead), BlockTableRecord)
        End If
        Return btr.Name
    End Function

    ''' <summary>
    ''' Retourne un ObjectId d'un Block selon le nom de fichier donné (FileName)
    ''' </summary>
    ''' <param name="FilePath"></param>
    ''' <param name="FileName"></param>
    ''' <returns></returns>
    Public Shared Function GetBlockFile(ByVal FilePath As String, ByVal FileName As String) As ObjectId
        ' Resolves the path with GetDwgFile and inserts the whole drawing as a block named after
        ' the file. When no file is found, the function returns the default ObjectId.Null.
        Dim DwgFilePath As String = GetDwgFile(FilePath, FileName)
        If DwgFilePath <> "" Then
            If File.Exists(DwgFilePath) Then
                Dim BlockName As String = Path.GetFileNameWithoutExtension(DwgFilePath)
                Return InsertBlock(DwgFilePath, BlockName)
            End If
        End If
    End Function

    ''' <summary>
    ''' Retourne la liste des Références de blocs du dessin courant
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function ListRefBlock() As ArrayList
        ' Returns the names of the drawing's own named definitions as strings, leaving out
        ' *-records, external references and records that depend on them.
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim BList As New ArrayList
        Try
            Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)

            For Each Id As ObjectId In Bt
                Dim Btr As BlockTableRecord = Tr.GetObject(Id, OpenMode.ForRead, False)
                If Not Btr.Name.StartsWith("*") And Btr.IsFromExternalReference = False And Btr.IsDependent = False Then

                    BList.Add(Btr.Name)
                End If
            Next
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Edt.WriteMessage("Error ListRefBlock")
        Finally
            Tr.Dispose()
        End Try
        Return BList
    End Function

    ''' <summary>
    ''' Insert with preserveSourceDatabase False copies the whole source drawing into the working
    ''' database as a definition named NewBlockName and returns its id. Using accepts Nothing, so a
    ''' file that cannot be read makes the function return ObjectId.Null. An AutoCAD exception shows
    ''' an alert and also yields Null.
    ''' </summary>
    Public Shared Function InsertBlock(ByVal SourceFileName As String, ByVal NewBlockName As String) As ObjectId
        Try
            Using SourceDb As Database = GetDatabaseFromFile(SourceFileName)
                If SourceDb IsNot Nothing Then
                    Return HostApplicationServices.WorkingDatabase.Insert(NewBlockName, SourceDb, False)
                End If
            End Using
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Core.Application.ShowAlertDialog(exx.Message)
        End Try
    End Function

    ''' <summary>
    ''' Database(False, True) creates an empty database with no document, which ReadDwgFile then
    ''' fills. CloseInput(True) finishes loading and releases the file. The caller owns the returned
    ''' database and must dispose it; an AutoCAD read error disposes it here and returns Nothing.
    ''' </summary>
    Public Shared Function GetDatabaseFromFile(ByVal DwgName As String) As Database
        Dim DbSource As Database = Nothing
        Try
            DbSource = New Autodesk.AutoCAD.DatabaseServices.Database(False, True)
            DbSource.ReadDwgFile(DwgName, FileOpenMode.OpenForReadAndAllShare, True, System.DBNull.Value.ToString())
            DbSource.CloseInput(True)
            Return DbSource
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            If DbSource IsNot Nothing Then DbSource.Dispose()
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Applies the SSUBBLK edits to the definitions behind several references: nested SSRefPoint
    ''' references and all other entities go to layer 0 with ByBlock color. Type names of the
    ''' non-block entities are printed, and the screen is regenerated at the end.
    ''' </summary>
    Private Shared Sub SetEntBlocks(ByVal ObjIds As ObjectIdCollection)
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Edt As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
            For Each ObjEntX As ObjectId In ObjIds
                ' Ids that are invalid, erased, or owned by an erased object are skipped.
                If ObjEntX.IsValid And Not ObjEntX.IsErased And Not ObjEntX.IsEffectivelyErased Then
                    Dim BlkRef As BlockReference = Tr.GetObject(ObjEntX, OpenMode.ForRead, False)
                    Dim Ent As Entity = Tr.GetObject(ObjEntX, OpenMode.ForRead, False)
                    Dim Btr As BlockTableRecord = Tr.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False)
                    For Each ObjId As ObjectId In Btr
                        Dim obj As Entity = Tr.GetObject(ObjId, OpenMode.ForWrite, False)
                        If TypeOf (obj) Is BlockReference Then
                            Dim BlkRef2 As BlockReference = obj
                            Dim Btr2 As BlockTableRecord = Tr.GetObject(BlkRef2.BlockTableRecord, OpenMode.ForWrite, False)
                            If Btr2.Name = "SSRefPoint" Then
                                obj.Layer = "0"
                                obj.ColorIndex = 0
                            End If
                        Else
                            Edt.WriteMessage(vbCrLf + obj.[GetType]().Name)
                            obj.Layer = "0"
                            obj.ColorIndex = 0 'ByBlock
                        End If
                    Next ObjId
                End If
            Next
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetBlkSubEnt Error" + vbCrLf + exx.Message, "GetBlkSubEnt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
        Finally
            Tr.Dispose()
            Edt.Regen()
        End Try
    End Sub

    Private Shared Sub GetDynBloc(ByVal CurBlockRef As BlockReference)
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim Btr As BlockTableRecord = Tr.GetObject(CurBlockRef.BlockTableRecord.ConvertToRedirectedId, OpenMode.ForRead, False)
            If Left(Btr.Name, 2) = "*U" Then
                Dim BlockDrId As ObjectId = CurBlockRef.DynamicBlockTableRecord
                Dim BlockName As String = Left(Btr.Name, Len(Btr.Name) - 1)
                BlockName = CType(Tr.GetObject(BlockDrId, OpenMode.ForRead, False), BlockTableRecord).Name
            Else
                Dim DirectName As String = Btr.Name
            End If
            Tr.Commit()
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetDynBloc Error" + vbCrLf + exx.Message, "GetDynBloc", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Tr.Abort()
        Finally
            Tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Retourne une image de type Bitmap d'un bloc dans le ficher dwg donnée 
    ''' </summary>
    ''' <param name="DwgFileName"></param>
    ''' <returns></returns>
    Private Shared Function GetThumbnail(ByVal DwgFileName As String) As System.Drawing.Bitmap
        ' Finds the DWG through GetDwgFile with an empty folder, so the root support folder is
        ' searched. It returns the drawing's saved thumbnail, or Nothing when the file is not
        ' found or cannot be read.
        Dim DwgFilePAth As String = GetDwgFile("", DwgFileName)
        If DwgFilePAth <> "" Then
            Dim Db As Database = New Database()
            Try
                Db.ReadDwgFile(DwgFilePAth, FileOpenMode.OpenForReadAndAllShare, True, System.DBNull.Value.ToString())
                Return Db.ThumbnailBitmap
            Catch exx As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("fail to read <" & DwgFilePAth & ">")
                Return Nothing
            Finally
                Db.Dispose()
            End Try
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Retourne l'emplacement complet du fichier ACAD a partir de 2 arguments de nom de fichier (clé de blocs) et du chemin du Dossier de fichiers de blocs
    ''' </summary>
    ''' <param name="FileName"></param>
    ''' <returns></returns>
    Public Shared Function GetDwgFile(ByVal FilePath As String, ByVal FileName As String) As String
        ' First fixes the name: .dwg.dwg is collapsed and .dwg is added when missing. It then
        ' tries the name as given, which is relative to the current directory, and finally tries
        ' it under FilePath or the root support folder. For example, an empty path with Door
        ' checks Door.dwg, then the root folder joined with Door.dwg, and returns an empty string
        ' if neither exists.
        Try
            ' This check is case-sensitive while the next one is not, so A.DWG.DWG is left as it
            ' is.
            If FileName.EndsWith(".dwg.dwg") Then FileName = FileName.Replace(".dwg.dwg", ".dwg")
            If Not FileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then FileName = FileName + ".dwg"
            ' In VB, Nothing equals String.Empty here, so a Nothing path also falls back to the
            ' root support folder.
            If FilePath = String.Empty Then FilePath = CsFileFolder.GetRacineSupportFolderPath()
            If File.Exists(FileName) Then
                Return FileName
            Else
                FileName = Path.Combine(FilePath, FileName)
                If File.Exists(FileName) Then
                    Return FileName
                Else
                    Return String.Empty
                End If
            End If
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Retourne une collection d'ObjectID de toutes les premieres definitions des blocs (sans ModelSpace et sans pagesetup)
    ''' contenu dans le dessin courant 
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetAllBlockDefinition() As ObjectIdCollection
        ' Returns the ids of the named definitions, skipping *-records such as model space,
        ' layouts and anonymous blocks. Any AutoCAD exception is swallowed, and the ids gathered
        ' so far are returned.
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        Dim Obj As New ObjectIdCollection
        Try
            Using Tr
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                For Each BtrId As ObjectId In Bt
                    Dim btr As BlockTableRecord = Tr.GetObject(BtrId, OpenMode.ForWrite, False)
                    If Not btr.Name.StartsWith("*") Then
                        Obj.Add(BtrId)
                    End If
                Next
                Tr.Commit()
            End Using
        Catch exx As Autodesk.AutoCAD.Runtime.Exception
        End Try
        Return Obj
    End Function

    ''' <summary>
    ''' Redefines NewBlockName from the whole SourceFileName drawing, redraws its references, and
    ''' returns the resulting ErrorStatus. A file that cannot be read is rethrown to the caller
    ''' instead of being returned as a status.
    ''' </summary>
    Public Shared Function ReplaceExtBlock(ByVal SourceFileName As String, ByVal NewBlockName As String) As Autodesk.AutoCAD.Runtime.ErrorStatus
        ' A new ErrorStatus holds the enum's zero value, ErrorStatus.OK, which is returned when
        ' nothing fails.
        Dim errorStatus As New Autodesk.AutoCAD.Runtime.ErrorStatus
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim hostDb As Database = HostApplicationServices.WorkingDatabase
        Dim sourceDb As Database = New Database(False, True)
        Try
            sourceDb.ReadDwgFile(SourceFileName, FileShare.Read, True, "")
        Catch
            sourceDb.Dispose()
            Throw
        End Try

        Try
            Using tr As Transaction = hostDb.TransactionManager.StartTransaction()
                Dim bt As BlockTable = _
                  DirectCast(tr.GetObject(hostDb.BlockTableId, OpenMode.ForRead, False, True), BlockTable)

                ' Passing True leaves sourceDb intact, so it is still valid for the Dispose below.
                ' A Null result skips the redraw step.
                Dim sourceId As ObjectId = hostDb.Insert(NewBlockName, sourceDb, True)

                If sourceId <> ObjectId.Null Then
                    Dim btr As BlockTableRecord = _
                          DirectCast(tr.GetObject(sourceId, OpenMode.ForRead, False, True), BlockTableRecord)

                    ' With directOnly False, references nested inside other definitions are
                    ' included as well as those placed directly in a space.
                    For Each brefid As ObjectId In btr.GetBlockReferenceIds(False, True)
                        Dim bref As BlockReference = _
                            DirectCast(tr.GetObject(brefid, OpenMode.ForWrite, False, True), BlockReference)
                        ' Flags each reference as graphically modified so it redraws with the new
                        ' definition.
                        bref.RecordGraphicsModified(True)
                    Next
                End If

                tr.Commit()

            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' An AutoCAD exception leaves the Using without Commit, so the host changes roll back
            ' and the exception's status becomes the result.
            errorStatus = ex.ErrorStatus
        End Try

        ' Clean up the source database
        sourceDb.Dispose()

        Return errorStatus

    End Function

    ''' <summary>
    ''' Copies only the NewBlockName definition out of the file, replacing the host's copy, and then
    ''' redraws its references. It returns ErrorStatus.OK on success, or the status of the first
    ''' AutoCAD exception. If the name is not in the file, nothing is copied and the redraw step
    ''' looks the name up in the host.
    ''' </summary>
    Public Shared Function ReplaceIntBlock(ByVal SourceFileName As String, ByVal NewBlockName As String) As Autodesk.AutoCAD.Runtime.ErrorStatus
        Dim errorStatus As New Autodesk.AutoCAD.Runtime.ErrorStatus
        Dim doc As Document = Core.Application.DocumentManager.MdiActiveDocument
        Dim hostDb As Database = HostApplicationServices.WorkingDatabase
        Dim sourceDb As Database = New Database(False, True)
        Try
            sourceDb.ReadDwgFile(SourceFileName, FileShare.Read, True, "")
        Catch
            sourceDb.Dispose()
            Throw
        End Try

        Try

            ' This transaction belongs to the source database and is used only to read its block
            ' table.
            Using tr As Transaction = sourceDb.TransactionManager.StartTransaction()
                Dim bt As BlockTable = _
                    DirectCast(tr.GetObject(sourceDb.BlockTableId, OpenMode.ForRead, False, True), BlockTable)

                If bt.Has(NewBlockName) = True Then
                    Dim idList As New ObjectIdCollection
                    idList.Add(bt(NewBlockName))
                    Dim idMap As New IdMapping
                    sourceDb.WblockCloneObjects(idList, hostDb.BlockTableId, idMap, _
                      DuplicateRecordCloning.Replace, False)
                End If

                tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            errorStatus = ex.ErrorStatus
        End Try

        ' Clean up the source database
        sourceDb.Dispose()

        ' The redraw step runs only when the copy step raised no AutoCAD exception.
        If errorStatus = Autodesk.AutoCAD.Runtime.ErrorStatus.OK Then

            Try
                Using objTrans As Transaction = hostDb.TransactionManager.StartTransaction()
                    ' If NewBlockName is not in the host block table, this lookup throws, and its
                    ' status is returned.
                    Dim btr As ObjectId = CType(objTrans.GetObject(hostDb.BlockTableId, OpenMode.ForRead, False, True), BlockTable).Item(NewBlockName)
                    Dim newBTR As BlockTableRecord = DirectCast(objTrans.GetObject(btr, OpenMode.ForRead, False, True), BlockTableRecord)

                    If newBTR.IsDynamicBlock Then
                        ' Inserts of a dynamic block whose properties were changed point at
                        ' anonymous records, so references are gathered from each of those records
                        ' rather than from the definition.
                        Dim anoIds As ObjectIdCollection = newBTR.GetAnonymousBlockIds

                        For Each anoId As ObjectId In anoIds
                            Dim anoBTR As BlockTableRecord = DirectCast(objTrans.GetObject(anoId, OpenMode.ForRead), BlockTableRecord)
                            Dim bRefIds As ObjectIdCollection = anoBTR.GetBlockReferenceIds(False, True)

                            For Each bRefId As ObjectId In bRefIds
                                Dim bRef As BlockReference = DirectCast(objTrans.GetObject(bRefId, OpenMode.ForWrite, False, True), BlockReference)
                                bRef.RecordGraphicsModified(True)
                            Next
                        Next
                    Else
                        Dim bRefIds As ObjectIdCollection = newBTR.GetBlockReferenceIds(False, True)

                        For Each bRefId As ObjectId In bRefIds
                            Dim bRef As BlockReference = DirectCast(objTrans.GetObject(bRefId, OpenMode.ForWrite, False, True), BlockReference)
                            bRef.RecordGraphicsModified(True)
                        Next
                    End If

                    objTrans.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                errorStatus = ex.ErrorStatus
            End Try

        End If

        Return errorStatus
    End Function

    ''' <summary>
    ''' Works on the fixed block name TEST: it erases every entity in that definition, adds a single
    ''' line from (50,50,0) to (100,100,0) in block coordinates, and redraws each reference. Nothing
    ''' happens when TEST does not exist.
    ''' </summary>
    Public Sub ReplaceIntBlock()
        Dim oDb As Database = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Database
        Dim strBlockToReplace As String = "TEST"

        Using tr As Transaction = oDb.TransactionManager.StartTransaction()
            Dim bt As BlockTable = DirectCast(tr.GetObject(oDb.BlockTableId, OpenMode.ForRead, False, True), BlockTable)
            If bt.Has(strBlockToReplace) = True Then
                Dim oBTR As BlockTableRecord = DirectCast(tr.GetObject(bt(strBlockToReplace), OpenMode.ForWrite, False, True), BlockTableRecord)
                For Each oBTRid As ObjectId In oBTR
                    ' ObjectId.GetObject opens through the top transaction, which is tr here.
                    Dim oEnt As Entity = oBTRid.GetObject(OpenMode.ForWrite)
                    oEnt.Erase()
                Next

                Dim lNew As New Line(New Point3d(50, 50, 0), New Point3d(100, 100, 0))
                oBTR.AppendEntity(lNew)
                tr.AddNewlyCreatedDBObject(lNew, True)

                Dim oColBRID As ObjectIdCollection = oBTR.GetBlockReferenceIds(False, True)
                For Each brefUd As ObjectId In oColBRID
                    Dim bref As BlockReference = DirectCast(tr.GetObject(brefUd, OpenMode.ForWrite, False, True), BlockReference)
                    bref.RecordGraphicsModified(True)
                Next

                tr.Commit()
            End If
        End Using
    End Sub


    ''' <summary>
    ''' Re-Définir un bloc existant.
    ''' </summary>
    Public Shared Sub RedefiningABlock()
        ' Get the block table from the drawing 
        Dim hostDb As Database = Autodesk.AutoCAD.ApplicationServices.Core.Application. _
          DocumentManager.MdiActiveDocument.Database
        ' Create our new block in the block table
        Using tr As Transaction = hostDb.TransactionManager.StartTransaction()
            ' Creates CircleBlock, holding a circle of radius 2 at the origin, plus one reference
            ' at the origin of the current space, if it is absent. Otherwise it doubles the radius
            ' of every circle in the definition, so successive runs go 2, 4, 8, and redraws the
            ' references.
            Dim bt As BlockTable = _
              DirectCast(tr.GetObject(hostDb.BlockTableId, OpenMode.ForRead), BlockTable)
            If Not bt.Has("CircleBlock") Then
                Using btr As New BlockTableRecord()
                    btr.Name = "CircleBlock"
                    btr.Origin = New Point3d(0, 0, 0)
                    ' Add a circle to the block
                    Using c As New Circle()
                        c.Center = New Point3d(0, 0, 0)
                        c.Radius = 2
                        btr.AppendEntity(c)
                        ' The table was opened for read; UpgradeOpen switches it to write just
                        ' before Add, which needs write access.
                        bt.UpgradeOpen()
                        bt.Add(btr)
                        tr.AddNewlyCreatedDBObject(btr, True)
                        ' Add a BlockReference for this block to the drawing
                        Using br As New BlockReference(New Point3d(0, 0, 0), btr.Id)
                            Dim ms As BlockTableRecord = _
                              DirectCast(tr.GetObject(hostDb.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
                            ms.AppendEntity(br)
                            tr.AddNewlyCreatedDBObject(br, True)
                            MsgBox("CircleBlock has been created.")
                        End Using
                    End Using
                End Using
            Else
                Dim btr1 As BlockTableRecord = _
                  DirectCast(tr.GetObject(bt("CircleBlock"), OpenMode.ForWrite), BlockTableRecord)
                ' Change the existing block entities, but not the blockreferences !
                For Each id As ObjectId In btr1
                    Dim ent As DBObject = tr.GetObject(id, OpenMode.ForRead)
                    If TypeOf ent Is Circle Then
                        Dim c As Circle = TryCast(ent, Circle)
                        ' Only circles are upgraded to write; other entities stay open for read.
                        c.UpgradeOpen()
                        c.Radius = c.Radius * 2
                    End If
                Next
                Dim oColBRID As ObjectIdCollection = btr1.GetBlockReferenceIds(False, True)
                For Each brefId As ObjectId In oColBRID
                    Dim bref As BlockReference = DirectCast(tr.GetObject(brefId, OpenMode.ForWrite), BlockReference)
                    bref.RecordGraphicsModified(True)
                Next
                MsgBox("CircleBlock has been revised.")
            End If
            tr.Commit()
        End Using
    End Sub

    ''' <summary>
    ''' Re-Definir un bloc existant à l'intérieur du dessin courant, directement à partir d'un fichier dwg contenant la définition de bloc 
    ''' source ou updating des references de blocs .
    ''' </summary>
    ''' <param name="BlockName"></param>
    ''' <param name="BlockFilePath"></param>
    ''' <returns></returns>
    Public Shared Function TryRedifineBlock(ByVal BlockName As String, ByVal BlockFilePath As String) As Boolean

        ' Redefines BlockName in the active document from the drawing at BlockFilePath and redraws
        ' its static references and, for a dynamic block, the references of every anonymous
        ' record. It returns True on success. Any exception aborts the transaction, writes to the
        ' Windows event log, and returns False.
        Dim bSucc As Boolean = False

        Dim doc As Document = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        ' Locking the document allows this to run where no lock is held, such as from a modeless
        ' form; the lock is released at End Using.
        Using doc.LockDocument()

            Using tr As Transaction = doc.TransactionManager.StartTransaction()
                Dim ExtDb As Autodesk.AutoCAD.DatabaseServices.Database = Nothing
                Try
                    ExtDb = New Autodesk.AutoCAD.DatabaseServices.Database(False, True)
                    ' A read failure, such as a missing file, goes to the System.Exception Catch
                    ' below and makes the result False.
                    ExtDb.ReadDwgFile(BlockFilePath, FileOpenMode.OpenForReadAndReadShare, True, "")

                    ' Insert the block from the external drawing with the same name
                    ' (Replace the preexisting block)
                    Dim bId As ObjectId = doc.Database.Insert(BlockName, ExtDb, True)

                    If Not bId.IsNull Then

                        Dim btr As BlockTableRecord = tr.GetObject(bId, OpenMode.ForRead, False, True)

                        ' Updating the references of the updated/redefined static block
                        For Each objId As ObjectId In btr.GetBlockReferenceIds(False, True)
                            Dim bref As BlockReference = tr.GetObject(objId, OpenMode.ForWrite, False, True)
                            bref.RecordGraphicsModified(True)
                        Next

                        ' Updating the references of the updated/redefined dynamic block
                        ' Here we simply force a “graphics modified” on all the block references of each anonymous block
                        If btr.IsDynamicBlock Then
                            For Each anoId As ObjectId In btr.GetAnonymousBlockIds()

                                Dim anoBtr As BlockTableRecord = tr.GetObject(anoId, OpenMode.ForRead)

                                ' Here directOnly is True, so only references placed directly in a
                                ' space or block are taken. The static pass above used False and
                                ' also picked up nested references.
                                For Each objId As ObjectId In anoBtr.GetBlockReferenceIds(True, True)

                                    Dim bref As BlockReference = tr.GetObject(objId, OpenMode.ForWrite, False, True)
                                    bref.RecordGraphicsModified(True)

                                Next

                            Next
                        End If

                    End If

                    tr.Commit()
                    ' ExtDb is disposed after Commit; on failure, the Catch disposes it instead.
                    ExtDb.Dispose()

                    bSucc = True
                Catch ex As System.Exception
                    tr.Abort()
                    bSucc = False
                    If ExtDb IsNot Nothing Then ExtDb.Dispose()
                    Try
                        ' The event log entry carries the exception type, message and stack trace.
                        ' The empty nested Catch swallows any failure to write the log, so the
                        ' method still returns False.
                        EventLog.WriteEntry("DynamicBlockHelper.TryRedifineBlock", _
                            ex.GetType().Name & ": " & ex.Message & Environment.NewLine & ex.StackTrace, _
                            EventLogEntryType.Error)
                    Catch nested As System.Exception
                    End Try
                End Try

            End Using

        End Using
        Return bSucc
    End Function

End Class
