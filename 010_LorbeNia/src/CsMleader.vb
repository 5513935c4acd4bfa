' Implements AutoCAD commands and shared helpers for multileaders and multileader styles: listing
' the named-object dictionaries, editing a picked multileader's block attribute, copying a picked
' leader's style under a new name, and pointing a style at a block definition. Each method starts
' and ends its own transaction on the working database. When a command calls a helper, the
' helper's transaction therefore runs nested inside the command's. Styles returned by the helpers
' come from transactions that are already closed, which is why NewMlStyle reopens its result
' through the ObjectId. Option Compare Text makes the = and <> string tests below
' case-insensitive.
Option Compare Text

#Region "Imports"
Imports System
Imports System.IO
Imports System.Runtime.InteropServices.Marshal

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Colors

#End Region

Public Class CsMleader

    ''' <summary>
    ''' Prints the key of each named-objects dictionary entry that is itself a dictionary, followed
    ''' by the keys that entry holds. Entries that are not dictionaries are skipped, and nothing in
    ''' the drawing is changed.
    ''' </summary>
    <CommandMethod("SSGETMLEADERSTYLE")> Public Sub ListMleaderStyle()
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            Dim MleaderStyleDic As DBDictionary = CType(tr.GetObject(db.NamedObjectsDictionaryId, OpenMode.ForRead, False), DBDictionary)

            For Each de As DictionaryEntry In MleaderStyleDic

                ' The multileader style dictionary gets its own branch because each of its entries
                ' is cast to MLeaderStyle, and that cast fails if an entry holds another type.
                If de.Key.ToString = "ACAD_MLEADERSTYLE" Then
                    Dim Sndic As DBDictionary = CType(tr.GetObject(CType(de.Value, ObjectId), OpenMode.ForRead), DBDictionary)
                    ed.WriteMessage("Name = " & de.Key.ToString & vbCrLf)
                    For Each sde As DictionaryEntry In Sndic
                        Dim rec As MLeaderStyle = CType(tr.GetObject(CType(sde.Value, ObjectId), OpenMode.ForRead, False), MLeaderStyle)
                        ed.WriteMessage("Name = " & sde.Key.ToString & vbCrLf)
                    Next

                ElseIf TypeOf tr.GetObject(CType(de.Value, ObjectId), OpenMode.ForRead) Is DBDictionary Then
                    Dim Sndic As DBDictionary = CType(tr.GetObject(CType(de.Value, ObjectId), OpenMode.ForRead), DBDictionary)
                    ed.WriteMessage("Name = " & de.Key.ToString & vbCrLf)
                    For Each sde As DictionaryEntry In Sndic
                        ' The opened object is not kept; only the entry key is printed.
                        tr.GetObject(CType(sde.Value, ObjectId), OpenMode.ForRead, False)
                        ed.WriteMessage("Name = " & sde.Key.ToString & vbCrLf)
                    Next

                End If

            Next
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSGETMLEADERSTYLE Error" & vbCrLf & ex.Message, "SSGETMLEADERSTYLE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an entity and, if it is a multileader, prints its style name. If the
    ''' leader also has block content, the command resets its scale to 1 and sets each attribute
    ''' tagged DIAM, in any case, to 63. Any other pick ends the command without changes.
    ''' </summary>
    <CommandMethod("SSGETMLEADER")> Public Sub GetMleader()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            ' The three checks below are joined with And, so all of them are evaluated; only a
            ' valid, non-erased id is opened.
            Dim TextId As ObjectId = CsGetEntity.GetEntity("" & vbCrLf & "Sélectionnez un Objet : ")
            If TextId.IsValid And Not TextId.IsErased And Not TextId.IsEffectivelyErased Then
                Dim ent As Entity = tr.GetObject(TextId, OpenMode.ForWrite, False)
                If TypeOf ent Is MLeader Then
                    Dim Leader As MLeader = CType(ent, MLeader)
                    Dim S As MLeaderStyle = CType(tr.GetObject(Leader.MLeaderStyle, OpenMode.ForWrite, False), MLeaderStyle)
                    ' GetMleaderStyleName runs its own transaction nested inside this one. It
                    ' yields "" or "*Error*" when no name can be found.
                    ed.WriteMessage(vbCrLf & GetMleaderStyleName(Leader.MLeaderStyle))

                    If Leader.BlockContentId.IsValid Then
                        ' The position is captured before the scale change and written back after
                        ' it, so the block content stays where it was before rescaling.
                        Dim BlockPosition As Point3d = Leader.BlockPosition
                        Leader.Scale = 1.0
                        Leader.BlockPosition = BlockPosition
                        Dim Block As BlockTableRecord = tr.GetObject(Leader.BlockContentId, OpenMode.ForWrite, False)
                        ' This walks the block definition rather than the leader. Each
                        ' AttributeDefinition's ObjectId is the key that GetBlockAttribute and
                        ' SetBlockAttribute use to reach the leader's own value for that
                        ' attribute.
                        For Each ModelId As ObjectId In Block
                            Dim Ent1 As Entity = tr.GetObject(ModelId, OpenMode.ForWrite, False)
                            If TypeOf Ent1 Is AttributeDefinition Then
                                Dim Att As AttributeDefinition = CType(Ent1, AttributeDefinition)
                                Dim Attref As AttributeReference = Leader.GetBlockAttribute(Att.ObjectId)
                                If Attref.Tag = "DIAM" Then
                                    Attref.TextString = "63"
                                    ' The edited reference is written back to the leader through
                                    ' SetBlockAttribute, under the same definition id it was read
                                    ' with.
                                    Leader.SetBlockAttribute(Att.ObjectId, Attref)
                                End If
                            End If
                        Next ModelId
                    End If
                End If
            End If
            ' Committing saves the scale and attribute changes; on a runtime error the Catch
            ' aborts them instead.
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSGETLEADER Error" & vbCrLf & ex.Message, "SSGETLEADER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the style of a multileader the user picks into a new object and posts it as
    ''' "NewStyle". If that name already exists, CreateMLeaderStyle adds nothing.
    ''' </summary>
    <CommandMethod("SSNEWMLSTYLE")> Public Sub NewMlStyle()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            ' The returned style belongs to GetMleaderStyle's transaction, which is already
            ' closed. Only its ObjectId is used here, and the style is reopened in this
            ' transaction.
            Dim Src As MLeaderStyle = GetMleaderStyle()
            If Src IsNot Nothing Then
                ' The MLeaderStyle copy constructor builds a style that is not yet in any
                ' database, which is the state CreateMLeaderStyle expects before posting it.
                Dim S As New MLeaderStyle(CType(tr.GetObject(Src.ObjectId, OpenMode.ForRead, False), MLeaderStyle))
                CreateMLeaderStyle("NewStyle", S)
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSNEWMLSTYLE Error" & vbCrLf & ex.Message, "SSNEWMLSTYLE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prompts for an entity and returns the style of the picked multileader. The result is Nothing
    ''' when the pick is not a valid multileader or a runtime error occurs. The style is opened in a
    ''' transaction that ends before the return, so callers should reopen it through its ObjectId
    ''' before reading or changing it.
    ''' </summary>
    Public Shared Function GetMleaderStyle() As MLeaderStyle
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        GetMleaderStyle = Nothing
        Try
            Dim TextId As ObjectId = CsGetEntity.GetEntity("" & vbCrLf & "Sélectionnez un Objet : ")
            If TextId.IsValid And Not TextId.IsErased And Not TextId.IsEffectivelyErased Then
                Dim ent As Entity = tr.GetObject(TextId, OpenMode.ForRead, False)
                If TypeOf ent Is MLeader Then
                    Dim Leader As MLeader = CType(ent, MLeader)
                    GetMleaderStyle = CType(tr.GetObject(Leader.MLeaderStyle, OpenMode.ForRead, False), MLeaderStyle)
                End If
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("GetMleaderStyle Error" & vbCrLf & ex.Message, "GetMleaderStyle", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Looks up a style's name in the multileader style dictionary by its ObjectId. It returns ""
    ''' when the dictionary id is invalid or erased, and "*Error*" when the lookup raises a runtime
    ''' exception.
    ''' </summary>
    Public Shared Function GetMleaderStyleName(ByVal ObjId As ObjectId) As String
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        GetMleaderStyleName = ""
        Try
            ' The Using block disposes the transaction on every path, taking the place of the
            ' Finally that the other helpers use.
            Using tr
                Dim DicId As ObjectId = db.MLeaderStyleDictionaryId
                If DicId.IsValid And Not DicId.IsErased Then
                    Dim Dic As DBDictionary = CType(tr.GetObject(DicId, OpenMode.ForRead), DBDictionary)
                    GetMleaderStyleName = Dic.NameAt(ObjId)
                End If
                tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            GetMleaderStyleName = "*Error*"
        End Try
    End Function

    ''' <summary>
    ''' Returns the id stored under StyleName in the multileader style dictionary. If nothing is
    ''' assigned, because the dictionary id is unusable or GetAt raises a runtime exception, the
    ''' function returns the default ObjectId.Null. Callers should therefore test the result before
    ''' opening it.
    ''' </summary>
    Public Shared Function GetMleaderStyleId(ByVal StyleName As String) As ObjectId
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            Dim DicId As ObjectId = db.MLeaderStyleDictionaryId
            If DicId.IsValid And Not DicId.IsErased Then
                Dim Dic As DBDictionary = CType(tr.GetObject(DicId, OpenMode.ForRead), DBDictionary)
                GetMleaderStyleId = Dic.GetAt(StyleName)
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "GetMleaderStyleName *Error*")
        Finally
            ' On the error path the transaction is never committed, so disposing it here ends it
            ' as an abort.
            tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Opens ObjId and returns it when it is an MLeaderStyle. Any other object type, an invalid or
    ''' erased id, or a runtime error gives Nothing. As with the parameterless overload, the
    ''' returned object belongs to a transaction that has already ended.
    ''' </summary>
    Public Shared Function GetMleaderStyle(ByVal ObjId As ObjectId) As MLeaderStyle
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        GetMleaderStyle = Nothing
        Try
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim ent As DBObject = tr.GetObject(ObjId, OpenMode.ForRead)
                If TypeOf ent Is MLeaderStyle Then GetMleaderStyle = CType(ent, MLeaderStyle)
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "GetMleaderStyle *Error*")
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reports whether StyleName is a key of the multileader style dictionary. An empty name gives
    ''' False without opening the dictionary. Because VB string comparison treats Nothing as equal
    ''' to "", a Nothing name does the same. Errors print a message and also give False.
    ''' </summary>
    Public Shared Function ExistMleaderStyle(ByVal StyleName As String) As Boolean
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        ExistMleaderStyle = False
        Try
            Using tr
                If StyleName <> "" Then
                    Dim DicId As ObjectId = db.MLeaderStyleDictionaryId
                    If DicId.IsValid And Not DicId.IsErased Then
                        Dim Dic As DBDictionary = CType(tr.GetObject(DicId, OpenMode.ForRead), DBDictionary)
                        ExistMleaderStyle = Dic.Contains(StyleName)
                    Else : ExistMleaderStyle = False
                    End If
                Else : ExistMleaderStyle = False
                End If
                tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "ExistMleaderStyle *Error*")
            ExistMleaderStyle = False
        End Try
    End Function

    ''' <summary>
    ''' Posts MLeaderStyle into the drawing under StyleName unless a style with that name already
    ''' exists. It returns True both when the style is added and when the name was already present,
    ''' so True does not prove that anything was created. False comes only after a runtime error.
    ''' </summary>
    Public Shared Function CreateMLeaderStyle(ByVal StyleName As String, ByVal MLeaderStyle As MLeaderStyle) As Boolean
        ' The existence check runs in its own transaction, before this one starts.
        Dim HasMleaderStyle As Boolean = ExistMleaderStyle(StyleName)
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim DicId As ObjectId = db.MLeaderStyleDictionaryId
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            If Not HasMleaderStyle Then
                MLeaderStyle.PostMLeaderStyleToDb(db, StyleName)
                ' PostMLeaderStyleToDb places the style in the database. Registering it here as
                ' newly created lets the transaction manage it, so a commit keeps it and an abort
                ' drops it.
                tr.AddNewlyCreatedDBObject(MLeaderStyle, True)
            End If
            tr.Commit()
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "NewMleaderStyle *Error*")
            tr.Abort()
            Return False
        Finally
            tr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Collects the ids of the non-erased multileaders in model space only; other layouts and
    ''' blocks are not searched. A runtime error stops the scan, and the ids gathered before it are
    ''' returned, possibly none.
    ''' </summary>
    Private Shared Function GetAllsMleaderIds() As ObjectIdCollection
        Dim Ids As New ObjectIdCollection
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            Using tr
                Dim bt As BlockTable = CType(tr.GetObject(db.BlockTableId, OpenMode.ForRead), BlockTable)
                Dim btr As BlockTableRecord = CType(tr.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)
                For Each Id As ObjectId In btr
                    If Not Id.IsErased And Id.IsValid Then
                        Dim Ent As Entity = tr.GetObject(Id, OpenMode.ForRead, False)
                        If TypeOf Ent Is MLeader Then
                            Dim Leader As MLeader = CType(Ent, MLeader)
                            Dim S As MLeaderStyle = CType(tr.GetObject(Leader.MLeaderStyle, OpenMode.ForRead, False), MLeaderStyle)
                            Ids.Add(Id)
                        End If
                    End If
                Next
                tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("GetAllsMleaderIds *Error*")
        End Try
        Return Ids
    End Function

    ''' <summary>
    ''' Resolves a block by name and makes it the block content of the style ObjId. A missing .dwg
    ''' extension is added before the file name is built, with a case-insensitive check: "Tag"
    ''' becomes "Tag.dwg", while "Tag.DWG" is kept as given.
    ''' </summary>
    Public Shared Function MajMleaserStyle(ByVal ObjId As ObjectId, ByVal BlockPath As String, ByVal BlockName As String) As Boolean
        Dim BlockFileName As String = BlockName
        Dim BlockId As ObjectId
        Dim BlockNoName As String = String.Empty
        If Not BlockName.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase) Then
            BlockFileName = BlockName & ".dwg"
        End If
        Dim BlockFullFileName As String = Path.Combine(BlockPath, BlockFileName)
        ' A definition already in the drawing is reused; the file under BlockPath is read only
        ' when none exists.
        If Not CsBlocks.ExistBlockDefinition(BlockName) Then
            BlockId = CsBlocks.GetBlockFile(BlockPath, BlockFileName)
        Else
            BlockId = CsBlocks.GetBlockId(BlockName)
        End If
        Return MajMleaserStyle(ObjId, BlockId)
    End Function

    ''' <summary>
    ''' Sets BlockId as the content block of the multileader style ObjId. It returns True after the
    ''' commit even when ObjId is not a usable style and nothing changed. On a runtime error the
    ''' Catch has no Return, so the function ends with the default False.
    ''' </summary>
    Public Shared Function MajMleaserStyle(ByVal ObjId As ObjectId, ByVal BlockId As ObjectId) As Boolean
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim ent As DBObject = tr.GetObject(ObjId, OpenMode.ForRead)
                If TypeOf ent Is MLeaderStyle Then
                    Dim Style As MLeaderStyle = CType(ent, MLeaderStyle)
                    ' The object was opened for read and is upgraded to write only after it is
                    ' known to be an MLeaderStyle.
                    Style.UpgradeOpen()
                    Style.BlockId = BlockId
                End If
            End If
            tr.Commit()
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "MajMleaserStyle *Error*")
            tr.Abort()
        Finally
            tr.Dispose()
        End Try
    End Function

End Class
