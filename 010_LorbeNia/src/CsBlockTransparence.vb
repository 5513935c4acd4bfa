' Sets the transparency of the 2D Solid entities in a block definition, found by block name, block
' record id, block reference or reference id. It also converts between a 0–90 percentage and the
' byte that the Transparency constructor takes. Each setter opens a transaction on the working
' database, writes every matching Solid and commits. On an AutoCAD runtime exception it writes an
' editor message and aborts. The two ModTransRefBlock overloads then regenerate the drawing, and
' Option Compare Text makes the block name match below case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors

Public Class CsBlockTransparence

    ''' <summary>
    ''' BlocName is compared against every record in the block table, and Transparency is the raw
    ''' byte that TransparencyToByte produces.
    ''' </summary>
    Public Shared Sub ModTransRefBlock(ByVal BlocName As String, ByVal Transparency As Byte)
        Dim Objet As DBObject
        Dim Bloc As BlockTableRecord
        Dim Entity As Entity
        Dim Solide As Solid
        Dim HasChange As Boolean

        Dim Editor As Autodesk.AutoCAD.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Database As Database = HostApplicationServices.WorkingDatabase

        HasChange = False
        Using Transaction As Transaction = Database.TransactionManager.StartTransaction

            Try
                Dim BlocTable As BlockTable = Transaction.GetObject(Database.BlockTableId, OpenMode.ForRead)

                For Each BlocId As ObjectId In BlocTable
                    Objet = Transaction.GetObject(BlocId, OpenMode.ForWrite, False)
                    Bloc = TryCast(Objet, BlockTableRecord)

                    ' Names starting with an asterisk are anonymous blocks, including *Model_Space
                    ' and *Paper_Space, and are skipped; with Option Compare Text, "Door" matches
                    ' a record named "DOOR".
                    If Not Bloc.Name.StartsWith("*") Then
                        If Bloc.Name = BlocName Then
                            For Each EntityId As ObjectId In Bloc
                                ' Erased or invalid ids are filtered out before GetObject, so
                                ' erased entities are never opened.
                                If Not EntityId.IsErased And EntityId.IsValid Then
                                    Objet = Transaction.GetObject(EntityId, OpenMode.ForWrite, False)
                                    Entity = TryCast(Objet, Entity)
                                    ' Only entities of type Solid are changed; Solid3d and other
                                    ' entity types keep their transparency.
                                    If TypeOf (Entity) Is Solid Then
                                        Solide = Entity
                                        Dim Trans As New Transparency(Transparency)
                                        Solide.Transparency = Trans
                                    End If
                                End If
                            Next
                        End If
                        ' Set for every non-anonymous record visited, whether or not BlocName
                        ' matched, so the regen runs whenever the drawing holds such a record.
                        HasChange = True
                    End If
                Next
                ' Commit makes the writes permanent; both paths leave with Exit Try, so the Using
                ' disposes the transaction before the regen check.
                Transaction.Commit()
                Exit Try
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Editor.WriteMessage("Error ModTransRefBlock")
                Transaction.Abort()
                Exit Try
            End Try
        End Using
        If Not HasChange Then Exit Sub
        ' Regen redraws the display so the new transparency becomes visible.
        Editor.Regen()
    End Sub
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub ModTransRefBlock(ByVal ObjectId As ObjectId, ByVal Transparency As Byte)
        Dim Bloc As BlockTableRecord
        Dim HasChange As Boolean
        Dim Solide As Solid

        Dim Editor As Autodesk.AutoCAD.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Database As Database = HostApplicationServices.WorkingDatabase

        HasChange = False
        Using Transaction As Transaction = Database.TransactionManager.StartTransaction

            Try
                ' Expects the id of a block table record, meaning a definition; for a block
                ' reference id, ModTransInsBlock is the matching overload.
                Bloc = Transaction.GetObject(ObjectId, OpenMode.ForWrite, False)

                If Not Bloc.Name.StartsWith("*") Then

                    For Each EntityId As ObjectId In Bloc
                        If Not EntityId.IsErased And EntityId.IsValid Then
                            Dim Objet As DBObject = Transaction.GetObject(EntityId, OpenMode.ForWrite, False)
                            Dim Entity As Entity = TryCast(Objet, Entity)
                            If TypeOf (Entity) Is Solid Then
                                Solide = Entity
                                Dim Trans As New Transparency(Transparency)
                                Solide.Transparency = Trans
                            End If
                        End If
                    Next
                End If
                ' Reached whether or not the record was anonymous, so any pass that gets this far
                ' commits and then regenerates.
                HasChange = True
                Transaction.Commit()
                Exit Try
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Editor.WriteMessage("Error ModTransRefBlock")
                Transaction.Abort()
                Exit Try
            End Try
        End Using
        If Not HasChange Then Exit Sub
        Editor.Regen()
    End Sub
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub ModTransInsBlock(ByVal Bloc As BlockReference, ByVal Transparency As Byte)
        Dim Objet As DBObject
        Dim BlocRecord As BlockTableRecord
        Dim Entity As Entity
        Dim Solide As Solid

        Dim Editor As Autodesk.AutoCAD.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Database As Database = HostApplicationServices.WorkingDatabase

        Using Transaction As Transaction = Database.TransactionManager.StartTransaction

            Try
                ' BlockTableRecord on a reference is the id of its definition.
                BlocRecord = Transaction.GetObject(Bloc.BlockTableRecord, OpenMode.ForWrite, False)

                For Each EntityId As ObjectId In BlocRecord
                    Objet = Transaction.GetObject(EntityId, OpenMode.ForWrite, False)
                    Entity = TryCast(Objet, Entity)
                    If TypeOf (Entity) Is Solid Then
                        Solide = Entity
                        Dim Trans As New Transparency(Transparency)
                        Solide.Transparency = Trans
                    End If
                Next
                Transaction.Commit()
                ' Exit Sub inside Using still disposes the transaction; this overload issues no
                ' regen.
                Exit Sub
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Editor.WriteMessage("Error ModTransInsBlock")
                Transaction.Abort()
                Exit Try
            End Try
        End Using
    End Sub
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Sub ModTransInsBlock(ByVal ObjectId As ObjectId, ByVal Transparency As Byte)
        Dim Objet As DBObject
        Dim Entity As Entity
        Dim Solide As Solid

        Dim Editor As Autodesk.AutoCAD.EditorInput.Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Database As Database = HostApplicationServices.WorkingDatabase

        Using Transaction As Transaction = Database.TransactionManager.StartTransaction

            Try
                ' The id must be a block reference; it is opened for write, but only its
                ' BlockTableRecord id is read.
                Dim Bloc As BlockReference = Transaction.GetObject(ObjectId, OpenMode.ForWrite)
                Dim BlocRecord As BlockTableRecord = Transaction.GetObject(Bloc.BlockTableRecord, OpenMode.ForWrite, False)

                For Each EntityId As ObjectId In BlocRecord
                    Objet = Transaction.GetObject(EntityId, OpenMode.ForWrite, False)
                    Entity = TryCast(Objet, Entity)
                    If TypeOf (Entity) Is Solid Then
                        Solide = Entity
                        Dim Trans As New Transparency(Transparency)
                        Solide.Transparency = Trans
                    End If
                Next
                Transaction.Commit()
                Exit Sub
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Editor.WriteMessage("Error ModTransInsBlock")
                Transaction.Abort()
                Exit Try
            End Try
        End Using
    End Sub
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Shared Function TransparencyToByte(ByVal Value As Int16) As Byte
        Dim XOneVal As Double

        ' Clamps to 0–90, the range mapped onto bytes 255 down to 25; for example, -5 is treated
        ' as 0 and 120 as 90.
        If Value < 0 Then Value = 0
        If Value > 90 Then Value = 90

        ' XOneVal is 230/90, about 2.5556 byte steps per percent.
        XOneVal = (255 - 25) / 90
        ' Percent 0 gives 255, 45 gives 45·2.5556+25 = 140, and 90 gives 25; the Int16 conversion
        ' rounds, so 30 gives 178.33 and then 178, and the value is narrowed to Byte on return.
        Return CType(((90 - Value) * XOneVal) + 25, Int16)


    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Shared Function ByteToTransparency(ByVal Value As Byte) As Int16
        Dim XOneVal As Double
        Dim XORes As Double

        XOneVal = (255 - 25) / 90
        ' Reverses TransparencyToByte: 255 gives 0, 140 gives 115/2.5556 = 45, 25 gives 90, and
        ' 178 gives 30.13 rounded to 30. Bytes below 25 are not clamped, so 0 gives 99.8 rounded
        ' to 100.
        XORes = CType(((255 - Value) / XOneVal), Int16)
        Return XORes


    End Function
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////

End Class
