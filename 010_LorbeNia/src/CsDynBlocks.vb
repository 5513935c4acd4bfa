Option Compare Text

Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Colors
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports MelviBex

''' <summary>
''' Shared helpers for dynamic blocks. They work on the working database or on side databases read
''' from drawing files, and report errors in message boxes or on the command line rather than
''' throwing.
''' </summary>
Public Class CsDynBlocks

    ''' <summary>
    ''' Extraction d'un bloc dynamique depuis  un fichier .dwg ext ( hors BdD )
    ''' </summary>
    ''' <param name="FilePath">Path du fichier .dwg ( A defaut sera Recherche dans les path Support : Racine + /Catalogue + /Google + /Def)</param>
    ''' <param name="FileName">NameFile.dwg</param>
    ''' <param name="BlockName">Name du block a Extraire ( Aussi bien Public, Privé ou Commun)</param>
    ''' <param name="FileNoFoundMessage">Si False Pas de Message d'Erreur pour Fichier Introuvable</param>
    ''' <param name="BlockNoFoundMessage">Si False Pas de Message d'Erreur pour Bloc Introuvable</param>
    ''' <returns>ObjectId.Null Si Non Trouvé ou L'ObjectId du Bloc Extrait</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDynBlocExt(FilePath As String, FileName As String, BlockName As String, Optional ByVal FileNoFoundMessage As Boolean = False, Optional ByVal BlockNoFoundMessage As Boolean = True) As ObjectId
        Dim TrouveFichier As Boolean
        Dim BlocExtId As ObjectId = ObjectId.Null

        '' Controler Extension .dwg au nom du fichier
        ''---------------------------------------------
        If Not FileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then
            ' The extension is appended only when missing: "Porte" becomes "Porte.dwg", while
            ' "Porte.DWG" is kept as is.
            FileName = FileName & ".dwg"
        End If

        ''Determination si Fichier et Son Path
        ''-------------------------------------
        ''Si le Path est renseigné en entrée et que le fichier est sous ce Path
        Dim FileNamePath As String = CsFileFolder.AddDirSep(FilePath) & FileName
        If Not File.Exists(FileNamePath) Then
            ''Si pas de path ou Fichier Inexistant, On recherche à travers les divers Path de Support
            Try
                ' FindFile throws when the file is on none of the support paths. The Catch leaves
                ' TrouveFichier False, so nothing is read or cloned.
                FileNamePath = HostApplicationServices.Current.FindFile(FileName,
                                                        Core.Application.DocumentManager.MdiActiveDocument.Database,
                                                        FindFileHint.Default)
                TrouveFichier = True
            Catch
                If FileNoFoundMessage Then
                    MessageBox.Show("GetDynBlocExt Error : " & vbCrLf & vbCrLf &
                                        "Le Fichier <" & FileName & "> est introuvable !." & vbCrLf &
                                        "Contrôler les Dossiers Support.", "File No Found Error",
                                         MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try
        Else
            TrouveFichier = True
        End If

        ''Si Fichier Trouvé
        If TrouveFichier Then
            ' The block is cloned into the working database, while FindFile above is resolved
            ' against the active document's database.
            Dim AcDb As Database = HostApplicationServices.WorkingDatabase
            Using TempDb As Database = CsBlocks.GetDatabaseFromFile(FileNamePath)
                If TempDb IsNot Nothing Then
                    Dim blkIdCol As ObjectIdCollection = New ObjectIdCollection

                    Using tr As Transaction = TempDb.TransactionManager.StartTransaction()
                        Dim bt As BlockTable = CType(tr.GetObject(TempDb.BlockTableId, OpenMode.ForRead), BlockTable)

                        Try
                            ''Si Presence du Bloc
                            If bt.Has(BlockName) Then
                                '' Ajout de la Ref dans la Collection de Elmts à Cloner
                                blkIdCol.Add(bt(BlockName))
                                Dim idMap As IdMapping = New IdMapping
                                '' Clone de la Collection de Blocks dans la Dwg Courante
                                TempDb.WblockCloneObjects(blkIdCol, AcDb.BlockTableId, idMap, DuplicateRecordCloning.Replace, False)
                                '' Recherhce de L'Objectif du Block Dynamique
                                BlocExtId = CsBlocks.GetBlockId(BlockName)
                            Else
                                ''Si Pas de Bloc
                                If BlockNoFoundMessage Then
                                    MessageBox.Show("Le fichier <" & FileNamePath & "> ne contient pas le bloc nommé : " & BlockName & " !.",
                                              "GetDynBlocExt Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If

                            tr.Commit()

                        Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            MessageBox.Show("GetDynBlocExt Error" & vbCrLf & ex.Message, "GetDynBlocExt",
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End Using
                End If
            End Using
        End If
        ' Stays ObjectId.Null when the file or the block is not found, or when cloning fails.
        Return BlocExtId
    End Function

    Public Shared Function GetDynBlocName(ByVal BlkId As ObjectId) As String
        Dim Retour As String = String.Empty
        Dim AcDb As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = AcDb.TransactionManager.StartTransaction()
        Try
            Using tr
                ' Only block references yield a name. Any other entity leaves the empty string.
                If TypeOf DirectCast(tr.GetObject(BlkId, OpenMode.ForRead, False), Entity) Is BlockReference Then
                    ' The BlockReference overload starts its own transaction on the working
                    ' database, nested inside this one.
                    Retour = GetDynBlocName(CType(tr.GetObject(BlkId, OpenMode.ForRead, False), BlockReference))
                End If
                tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetDynBlocName Error" & vbCrLf & ex.Message, "GetDynBlocName",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Return Retour
    End Function

    ''' <summary>
    ''' Retour du Name du BlocRef Dynamique
    ''' </summary>
    ''' <param name="CurBlockRef">Le Blockreference</param>
    ''' <returns>Le Name du Bloc Dynamique</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDynBlocName(ByVal CurBlockRef As BlockReference) As String
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim LeNom As String = ""
        Dim BlkRefDynObjId As ObjectId
        Dim BlkEntObjId As ObjectId
        Dim BlkEntRecord As BlockTableRecord
        Try
            ' The redirected id is used so that references coming from an xref resolve to the
            ' record that is actually loaded.
            BlkEntObjId = CurBlockRef.BlockTableRecord.ConvertToRedirectedId
            If BlkEntObjId.IsValid And (Not BlkEntObjId.IsErased) And (Not BlkEntObjId.IsEffectivelyErased) Then
                BlkEntRecord = DirectCast(tr.GetObject(BlkEntObjId, OpenMode.ForRead, False), BlockTableRecord)
                ' Option Compare Text makes this and every other = or Left comparison in the file
                ' case-insensitive, so "*Model_Space" matches. A *U record is the anonymous copy a
                ' dynamic reference points to. DynamicBlockTableRecord leads back to the named
                ' definition.
                If BlkEntRecord.Name.StartsWith("*U") Or BlkEntRecord.Name = "*MODEL_SPACE" Then
                    ' On est en présence d'un Bloc Anonyme << Dynamique >> Ou Dynamique Xref Local , on recherche le Nom  de REF du Bloc Dynamique
                    BlkRefDynObjId = CurBlockRef.DynamicBlockTableRecord
                    If BlkRefDynObjId.IsValid And Not BlkRefDynObjId.IsErased Then
                        LeNom = DirectCast(tr.GetObject(BlkRefDynObjId, OpenMode.ForRead, False), BlockTableRecord).Name
                    Else
                        'XREF non chargees
                    End If
                Else
                    LeNom = BlkEntRecord.Name
                End If
            End If
            tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetDynBlocName Error" & vbCrLf & ex.Message, "GetDynBlocName",
                             MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Abort discards the transaction before Finally disposes it.
            tr.Abort()

        Finally
            If tr IsNot Nothing Then tr.Dispose()
        End Try
        Return LeNom
    End Function

    Private Shared Function GetDwgFile(FilePath As String, FileName As String) As String
        Try
            ''Determination du Fichier  
            If Not FileName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then FileName = FileName & ".dwg"
            If FilePath = String.Empty Then
                FilePath = CsFileFolder.GetRacineSupportFolderPath
            End If
            ' FileName is first tried as given, either absolute or relative to the process current
            ' directory. Only then is it combined with FilePath, which falls back to the support
            ' root when empty. An empty string means not found.
            If System.IO.File.Exists(FileName) Then
                ''Path+ Name du Fichier Trouvé || 1 - Avec son RelPath par Rapport a SharedPath
                Return FileName
            Else
                FileName = Path.Combine(FilePath, FileName)
                If System.IO.File.Exists(FileName) Then
                    ''Path+ Name du Fichier Trouvé || 2 - Avec son RelPathComplet
                    Return FileName
                Else
                    ''Pas Trouvé
                    Return String.Empty
                End If
            End If

        Catch exp As Autodesk.AutoCAD.Runtime.Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Creation d'un Bloc Dynamique depuis la BdD
    ''' </summary>
    ''' <param name="BlockName">Definition du Bloc Dynamique Recherché</param>
    ''' <param name="Position">Position du Bloc Dynamique Créé</param>
    ''' <returns>Retour : Reference Id du Bloc   Créé ou null si Echec</returns>
    ''' <remarks></remarks>
    Public Shared Function CreateDynBlock(ByVal BlockName As String, ByVal Position As Autodesk.AutoCAD.Geometry.Point3d) As ObjectId
        Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' The transaction starts before the Try. Opening the block table or model space happens
        ' inside the Try, so Finally disposes the transaction.
        Dim tr As Transaction = db.TransactionManager.StartTransaction()

        Dim retObjId As ObjectId = ObjectId.Null ' pas de bloc trouvé = ObjectId null
        Try
            'get the blocktable from the drawing
            Dim bt As BlockTable = DirectCast(tr.GetObject(db.BlockTableId, OpenMode.ForWrite), BlockTable)
            'get the modelspace, needed if block has to be added
            Dim btr As BlockTableRecord = DirectCast(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True), BlockTableRecord)
            ' enumerate block table
            For Each id As ObjectId In bt
                Dim blkTblRec As BlockTableRecord = DirectCast(tr.GetObject(id, OpenMode.ForWrite, False), BlockTableRecord)
                ' if not anonymous block && blockname is the searched one
                If Not blkTblRec.Name.StartsWith("*") AndAlso blkTblRec.Name = BlockName Then
                    ' The reference is always placed on layer 0, at Position in model space.
                    ' Nothing is added when no record matches, and Null is returned.
                    Dim br As New BlockReference(Position, blkTblRec.ObjectId) With {
                        .Layer = "0"
                    }

                    'Depuis la 2012
                    ' Add the new block reference to the DB drawing
                    btr.AppendEntity(br)

                    ' Add the new blockreference to the transaction
                    tr.AddNewlyCreatedDBObject(br, True)
                    retObjId = br.ObjectId
                    Exit For
                End If
            Next
            tr.Commit()
        Catch es As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("Error GetBlockId")
            retObjId = ObjectId.Null
        Finally
            If tr IsNot Nothing Then tr.Dispose()
        End Try

        Return retObjId
    End Function

    'Test si under Btr is Simple or dynamic
    Public Shared Function isDynamicBlock1(btr As BlockTableRecord,
                                    db As Database, tr As Transaction) As Boolean
        'First check to see if the btr is a dynamic block definition
        isDynamicBlock1 = btr.IsDynamicBlock
        'If it is not, see if the btr  with a dynamic block reference
        Dim num As Int64
        ' Same rule as IsDynamicBlock, but the xdata is read only for AcDbBlockRepBTag. No check
        ' on the application name is needed.
        If Not isDynamicBlock1 Then
            Dim xRecData As ResultBuffer
            Dim xRecValues As List(Of Object)

            'Get the Dynamic block reference ID from the XData of the entities selected
            xRecData = btr.GetXDataForApplication("AcDbBlockRepBTag")
            If xRecData IsNot Nothing Then
                xRecValues = New List(Of Object)
                For Each xVal In xRecData.AsArray
                    ' Group code 1005 is an xdata database handle. The first one found is taken as
                    ' the handle of the dynamic definition this static record was made from.
                    If xVal.TypeCode = 1005 Then
                        xRecValues.Add(xVal.Value)
                    End If
                Next

                'Get the dynamic block definition and read
                'if it has the block edited by a static block reference
                num = 0
                If (xRecValues.Count > 0) Then
                    ' The handle is stored as hex text, so "1F4" parses to 500. If parsing fails,
                    ' the result stays at btr.IsDynamicBlock, which is False here.
                    If Int64.TryParse(xRecValues.Item(0).ToString,
                                      System.Globalization.NumberStyles.HexNumber,
                                      System.Threading.Thread.CurrentThread.CurrentUICulture.NumberFormat,
                                      num) Then
                        Dim hand As New Handle(num)
                        Dim id As ObjectId = db.GetObjectId(False, hand, -1)
                        Dim blockTr = DirectCast(tr.GetObject(id, OpenMode.ForRead), BlockTableRecord)
                        If blockTr IsNot Nothing Then
                            isDynamicBlock1 = blockTr.IsDynamicBlock
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' A record counts as dynamic if it is a dynamic definition itself, or if its AcDbBlockRepBTag
    ''' xdata points to one. This is how anonymous copies made from a dynamic block are traced back.
    ''' </summary>
    Public Shared Function IsDynamicBlock(btr As BlockTableRecord, db As Database, tr As Transaction) As Boolean
        'First check to see if the btr is a dynamic block definition
        IsDynamicBlock = btr.IsDynamicBlock
        'If it is not, see if the btr  with a dynamic block reference
        Dim num As Int64
        If Not IsDynamicBlock Then
            Dim xRecData As ResultBuffer
            Dim xRecValues As List(Of Object)
            'Get the Dynamic block reference ID from the XData of the entities selected
            xRecData = btr.XData
            If xRecData IsNot Nothing Then
                xRecValues = New List(Of Object)
                For Each xVal In xRecData.AsArray
                    ' Group code 1001 is a registered application name. The handle is read only
                    ' when the first one is AcDbBlockRepBTag; xdata from any other application
                    ' leaves the result False.
                    If xVal.TypeCode = 1001 Then
                        xRecValues.Add(xVal.Value)
                    End If
                Next
                If (xRecValues.Count > 0) Then
                    ' String.Equals compares ordinally, so Option Compare Text does not apply and
                    ' the application name must match exactly in case.
                    If xRecValues(0).ToString.Equals("AcDbBlockRepBTag") Then
                        xRecValues = New List(Of Object)
                        For Each xVal In xRecData.AsArray
                            If xVal.TypeCode = 1005 Then
                                xRecValues.Add(xVal.Value)
                            End If
                        Next
                        'Get the dynamic block definition and read
                        'if it has the block edited by a static block reference
                        num = 0
                        If (xRecValues.Count > 0) Then
                            If Int64.TryParse(xRecValues(0).ToString,
                                              System.Globalization.NumberStyles.HexNumber,
                                              System.Threading.Thread.CurrentThread.CurrentUICulture.NumberFormat,
                                              num) Then
                                Dim hand As New Handle(num)
                                Dim id As ObjectId = db.GetObjectId(False, hand, -1)
                                Dim blockTr1 = DirectCast(tr.GetObject(id, OpenMode.ForRead), BlockTableRecord)
                                If blockTr1 IsNot Nothing Then
                                    IsDynamicBlock = blockTr1.IsDynamicBlock
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    '''' <summary>
    '''' Test sur un BlocRed si c'est un Bloc Dynamique
    '''' </summary>
    '''' <param name="BlockRef">Le Block Ref</param>
    '''' <param name="BlocName">Retour du Name du Bloc ( Si Dynamique,L'autre Nom</param>
    '''' <returns>Retour Test si Bloc Dynamique</returns>
    '''' <remarks></remarks>
    Public Shared Function IsDynamicBlock(BlockRef As BlockReference, ByRef BlocName As String) As Boolean
        Using tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
            Try
                Dim blkTblRec As BlockTableRecord = DirectCast(tr.GetObject(
                    BlockRef.BlockTableRecord.ConvertToRedirectedId, OpenMode.ForRead, False), BlockTableRecord)

                ' A reference to a *U record is reported as dynamic with the name of its dynamic
                ' definition. A reference that points straight at a named record gives that name,
                ' and is dynamic when the record is a dynamic definition.
                If Microsoft.VisualBasic.Left(blkTblRec.Name, 2) = "*U" Then
                    ' If not Anonymous block && blockname is a static block
                    Dim blkObjId As ObjectId = BlockRef.DynamicBlockTableRecord
                    BlocName = Microsoft.VisualBasic.Left(blkTblRec.Name, Len(blkTblRec.Name) - 1)
                    Dim btr As BlockTableRecord = DirectCast(tr.GetObject(blkObjId, OpenMode.ForRead, False), BlockTableRecord)
                    BlocName = btr.Name
                    IsDynamicBlock = True
                Else
                    BlocName = blkTblRec.Name
                    IsDynamicBlock = blkTblRec.IsDynamicBlock
                End If
                ' If an exception is caught, BlocName keeps the value the caller passed in and the
                ' result is False.
                tr.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("v Error" & vbCrLf & ex.Message, "IsDynamicBlock",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End Try
        End Using
    End Function

    Public Shared Function GetDynamicBlockName(BlockRef As BlockReference) As String
        Dim blkName As String = String.Empty
        Dim acCurDb As Database = HostApplicationServices.WorkingDatabase
        ' With a transaction already open, ObjectId.GetObject opens the record through that top
        ' transaction instead of starting another.
        If acCurDb.TransactionManager.TopTransaction IsNot Nothing Then
            blkName = DirectCast(BlockRef.DynamicBlockTableRecord.GetObject(OpenMode.ForRead), BlockTableRecord).Name
        Else
            Using acTrans As Transaction = acCurDb.TransactionManager.StartTransaction()
                Try
                    Dim acBlkTblRec As BlockTableRecord = DirectCast(
                      acTrans.GetObject(BlockRef.BlockTableRecord.ConvertToRedirectedId, OpenMode.ForRead, False), BlockTableRecord)

                    ' Get the dynamic block definition and read
                    ' if it has the block edited by a static block reference
                    Dim dynBlkId As ObjectId = BlockRef.DynamicBlockTableRecord
                    blkName = DirectCast(acTrans.GetObject(dynBlkId, OpenMode.ForRead, False), BlockTableRecord).Name
                    acTrans.Commit()

                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    MessageBox.Show("GetDynamicBlockName Error" & vbCrLf & ex.Message, "GetDynamicBlockName",
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End Using
        End If
        Return blkName
    End Function

    Public Shared Sub GetListDynBlock(DwgFileName As String)
        ' In this specific case, we have chosen
        ' to open the database as read only to
        ' avoid problems related to long file locking
        If System.IO.File.Exists(DwgFileName) Then
            Dim ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
            ' False builds an empty database to read into, and True keeps it detached from any
            ' open document.
            Dim db As New Database(False, True)
            'read the DWG into a side database
            Try
                ' OpenForReadAndAllShare lets other sessions keep the drawing open while it is
                ' read.
                db.ReadDwgFile(DwgFileName, FileOpenMode.OpenForReadAndAllShare, True, DBNull.Value.ToString)

                'create a new transaction
                Using tr As Transaction = db.TransactionManager.StartTransaction()
                    'get the block table from the drawing
                    Dim bt As BlockTable = TryCast(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                    'enumerate block table
                    For Each btrId In bt
                        'get the block table record for each object
                        Dim btr As BlockTableRecord = TryCast(tr.GetObject(btrId, OpenMode.ForRead), BlockTableRecord)
                        ' Every record is listed, including model space, paper space and anonymous
                        ' blocks. GetListDynBloc skips names that start with "*".
                        If IsDynamicBlock(btr, db, tr) Then
                            ed.WriteMessage(String.Format(vbLf & "Block :" & vbTab & "{0}" & vbTab & "{1}" & vbLf,
                                                          btr.Name, "( Dynamic )"))
                        Else
                            ed.WriteMessage(String.Format(vbLf & "Block :" & vbTab & "{0}" & vbLf, btr.Name))
                        End If
                    Next
                    'commit the transaction
                    tr.Commit()
                End Using

            Catch ex As System.Exception
                ed.WriteMessage(ex.Message)

                'free used resources
            Finally
                ' The side database is disposed even when reading fails, which releases the file.
                db.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recherche de Liste des Block Dynamique et Non Dynamique dans un autre Dwg
    ''' </summary>
    ''' <param name="DwgFileName">Le Fichier dWG <name>.dwg / or Path + Name</param>
    ''' <returns>Retour la Liste des Block Dyn & Non Dyn</returns>
    ''' <remarks></remarks>
    Public Shared Function GetListDynBloc(DwgFileName As String) As DynBlockListColl
        Dim DynBlocList As New DynBlockListColl
        ' An empty path makes GetDwgFile fall back to the support root folder. DwgFileName may
        ' also be a full path.
        Dim DynFile As String = GetDwgFile("", DwgFileName)
        If DynFile <> "" Then
            'File is Correct
            Dim DwgTemp As New Database(False, True)
            Try
                'read the DWG into a side database
                DwgTemp.ReadDwgFile(DynFile, FileOpenMode.OpenForReadAndAllShare, True, DBNull.Value.ToString)

                'create a new transaction
                Dim tr As Transaction = DwgTemp.TransactionManager.StartTransaction()
                Using tr
                    'get the block table from the drawing
                    Dim bt As BlockTable = DirectCast(tr.GetObject(DwgTemp.BlockTableId, OpenMode.ForRead), BlockTable)

                    'enumerate block table
                    For Each id As ObjectId In bt
                        'get the block table record for each object
                        Dim btr As BlockTableRecord = DirectCast(tr.GetObject(id, OpenMode.ForRead, False), BlockTableRecord)

                        'test if block is Dynamic  or Static
                        If Not btr.Name.StartsWith("*") Then
                            Dim DynItem As New DynBlockListItem
                            With DynItem
                                .BlockName = btr.Name
                                ' The direct check avoids the xdata lookup for records that are
                                ' dynamic definitions themselves.
                                If btr.IsDynamicBlock Then
                                    .IsDynamic = True
                                Else
                                    .IsDynamic = IsDynamicBlock(btr, DwgTemp, tr)
                                End If
                            End With

                            DynBlocList.Add(DynItem)
                        End If
                    Next
                    tr.Commit()
                End Using

            Catch exp As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime errors are caught here. Items added before the failure stay
                ' in the returned list.
                MessageBox.Show("fail to read <" & DynFile & ">")
            Finally
                DwgTemp.Dispose()
            End Try
        End If
        ' An empty collection is returned when the file cannot be found.
        Return DynBlocList
    End Function
    '' ------------------------------------------------------------------
End Class
