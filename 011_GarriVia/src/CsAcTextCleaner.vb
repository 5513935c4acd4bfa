' Defines the SSTEXTCLEANER command, which shows a modal options dialog and, once the user
' confirms, rewrites each MText so its contents hold only its plain text. The rewrite is applied
' to model space and, if chosen, to named block definitions, optionally after creating or updating
' a text style, and it ends with a regen. Before editing, each pass records which layers are
' locked and unlocks all layers, because entities on locked layers cannot be opened for write.
' Afterwards it relocks only the recorded layers. All work runs under one document lock held for
' the whole command.
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Geometry
Imports BriviToShared
Imports Application = System.Windows.Forms.Application

Public Class CsAcTextCleaner

    Private Ids As ObjectIdCollection

    <CommandMethod("SSTEXTCLEANER")> Public Sub CmdTextCleaner()
        Dim db As Database, ed As Editor
        Dim runProcess As Boolean

        If Not CsAcAppTools.AcLicence.IsValidLicence() Then Return

        db = HostApplicationServices.WorkingDatabase
        ed = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        ' The lock is held across the dialog loop so that database edits made from this modal
        ' context are allowed; the Using releases it even after an error.
        Using acLckDoc As Autodesk.AutoCAD.ApplicationServices.DocumentLock = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.LockDocument
            Try

                Using Dlg As New CFAcTextCleaner
                With Dlg

                    ' Any result other than OK or Cancel, such as Retry, shows the dialog again.
                    ' OK processes once and then ends the loop.
                    Do
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Dlg)
                        Application.DoEvents()
                        Select Case .DialogResult
                            Case DialogResult.OK
                                ' The collection is never Nothing, so the count check decides.
                                ' With an empty model space the count is 0, a warning is shown and
                                ' nothing is processed, yet the OK result still ends the loop.
                                .ObjectIdColl = GetAllsEntitiesIds()
                                If .ObjectIdColl IsNot Nothing Then
                                    If .ObjectIdColl.Count > 0 Then
                                        runProcess = True
                                    Else
                                        MessageBox.Show("Aucun objet dans le dessin !.", "TextCleaner", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        runProcess = False
                                    End If
                                End If
                                If runProcess Then
                                    ' The style is created or updated before any text is
                                    ' rewritten, so it exists before the texts are processed.
                                    If .ChangetextStyle Then
                                        If CsTextStyle.ExistTextStyle(.TextStyle.Name) Then
                                            CsTextStyle.SetTextStyle(.TextStyle, True)
                                        Else
                                            CsTextStyle.CreateTextStyle(.TextStyle, True)
                                        End If
                                    End If
                                    If .ModEntity Then
                                        ed.WriteMessage(ControlChars.NewLine & "Traitement des textes dans le dessin...")
                                        ed.UpdateScreen()
                                        ModEntity(.ObjectIdColl)
                                    End If

                                    If .ModRefBlocks Then
                                        ed.WriteMessage(ControlChars.NewLine & "Traitement des textes dans les Références de blocs...")
                                        ed.UpdateScreen()
                                        If .ModRefBlocks Then ModRefBlock()
                                    End If

                                    ed.WriteMessage(ControlChars.NewLine & "Régènère le dessin...")
                                    ed.UpdateScreen()
                                    ' The regen is needed for edited block definitions to show in
                                    ' their inserted references.
                                    ed.Regen()
                                End If
                            Case DialogResult.Retry
                        End Select
                    Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
                End With
                End Using

            Catch ex As Exception
                ' Any exception from the steps above lands here with one generic message; edits
                ' already committed by inner transactions are kept.
                ed.WriteMessage("SSTEXTCLEANER *Error*")
                ed.UpdateScreen()
            End Try
        End Using

    End Sub


    ''' <summary>
    ''' Returns the ids of the valid, non-erased entities in model space. On an error the ids
    ''' gathered so far are returned, so the result may be partial but is never Nothing.
    ''' </summary>
    Private Function GetAllsEntitiesIds() As ObjectIdCollection

        Dim ObjIds As New ObjectIdCollection
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase()

        Using Ta As Transaction = db.TransactionManager.StartTransaction
            Try
                Dim bt As BlockTable = Ta.GetObject(db.BlockTableId, OpenMode.ForWrite)
                Dim btr As BlockTableRecord = Ta.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite)

                For Each elId As ObjectId In btr
                    If Not elId.IsErased And elId.IsValid Then
                        ObjIds.Add(elId)
                    End If
                Next
                Ta.Commit()
            Catch ex As Exception
                ed.WriteMessage("GetAllsEntitiesIds *Error*")
                Ta.Abort()
            End Try
        End Using

        Return ObjIds
    End Function

    ''' <summary>
    ''' The count includes every valid entity visited, not only the MText objects that were changed.
    ''' Layers are relocked after the Using, so relocking also runs when the transaction fails.
    ''' </summary>
    Private Sub ModEntity(ByVal ObjIds As ObjectIdCollection)
        Dim NbEnt As Integer = 0
        Dim LockedLayers As ObjectIdCollection = GetLockedLayerIds()
        BriviToShared.CsLayers.LockLayers(False)
        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase()
        Dim trans As Transaction = db.TransactionManager.StartTransaction()
        Using Ta As Transaction = trans
            Try


                For Each elId As ObjectId In ObjIds
                    If Not elId.IsErased And elId.IsValid Then
                        Dim El As Entity = Ta.GetObject(elId, OpenMode.ForWrite, False)

                        ' MText.Text yields the contents without inline formatting codes, so
                        ' assigning it back to Contents removes per-character overrides. A failure
                        ' on one text is swallowed so it does not abort the whole transaction.
                        If TypeOf El Is MText Then
                            Try
                                Dim Txt As MText = El
                                Txt.Contents = Txt.Text
                            Catch ex As Exception

                            End Try
                        End If
                        If TypeOf El Is BlockReference Then
                            Dim blkRef As BlockReference = El
                            If blkRef.AttributeCollection.Count > 0 Then
                                For Each AttId As ObjectId In blkRef.AttributeCollection

                                    Dim Attref As AttributeReference = Ta.GetObject(AttId, OpenMode.ForWrite, False)
                                    If Not Attref Is Nothing Then

                                    End If
                                Next
                            End If
                        End If
                        NbEnt += 1
                    End If
                Next
                Ta.Commit()
                ed.WriteMessage(ControlChars.NewLine & NbEnt.ToString & " Entité(s) Modifié(s)")
            Catch ex As Exception
                ed.WriteMessage("ModEntity *Error*")
                Ta.Abort()
            End Try
        End Using
        RelockLayers(LockedLayers)

    End Sub

    ''' <summary>
    ''' Replaces every "\C&lt;n&gt;" colour code (n from 0 to 255) with the given index. Scanning
    ''' from 255 down puts longer codes before their prefixes. Example with ColorIndex 3 and
    ''' "\C1;a\C12;": the list is [\C12, \C1], which gives "\C1;a\C3;" and then "\C3;a\C3;".
    ''' Replacing \C1 first would instead turn \C12 into \C32.
    ''' </summary>
    Private Function SetColorContents(ByVal Contents As String, ByVal ColorIndex As AcColorIndex) As String
        Dim Replacments As New ArrayList
        For index As Integer = 255 To 0 Step -1
            If Contents.Contains("\C" & index.ToString) Then
                If Not Replacments.Contains("\C" & index.ToString) Then Replacments.Add("\C" & index.ToString)
            End If
        Next

        For Each str As String In Replacments
            Contents = Contents.Replace(str, "\C" & CShort(ColorIndex).ToString)
        Next

        Return Contents
    End Function

    ''' <summary>
    ''' Visits every block table record whose name does not start with "*". This leaves out model
    ''' space, paper space and anonymous blocks, so model space is handled only by ModEntity. NbEnt
    ''' counts the definitions visited. An error on any text leaves the transaction uncommitted, so
    ''' the Using rolls back the whole pass.
    ''' </summary>
    Public Sub ModRefBlock()
        Dim NbEnt As Integer = 0
        Dim LockedLayers As ObjectIdCollection = GetLockedLayerIds()
        BriviToShared.CsLayers.LockLayers(False)

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase()

        Using ta As Transaction = db.TransactionManager.StartTransaction()
            Try
                Dim bt As BlockTable = DirectCast(ta.GetObject(db.BlockTableId, OpenMode.ForWrite), BlockTable)
                For Each btrId As ObjectId In bt

                    Dim btr As BlockTableRecord = ta.GetObject(btrId, OpenMode.ForWrite, False)

                    If Not btr.Name.StartsWith("*") Then
                        NbEnt += 1

                        For Each RId As ObjectId In btr
                            If Not RId.IsErased And RId.IsValid Then
                                Dim El As Entity = ta.GetObject(RId, OpenMode.ForWrite, False)

                                If TypeOf El Is MText Then
                                    Dim Txt As MText = El
                                    Txt.Contents = Txt.Text
                                End If
                            End If
                        Next
                    End If

                Next
                ta.Commit()
                ed.WriteMessage(ControlChars.NewLine & NbEnt.ToString & " Définition(s) de bloc Modifié(s)")
            Catch ex As Exception
                ed.WriteMessage("ModRefBlock *Error*")
            End Try
        End Using
        RelockLayers(LockedLayers)

    End Sub

    ''' <summary>
    ''' Takes a read-only snapshot of the locked layers before the unlock, so that RelockLayers can
    ''' restore exactly that set.
    ''' </summary>
    Private Function GetLockedLayerIds() As ObjectIdCollection
        Dim Locked As New ObjectIdCollection
        Dim db As Database = HostApplicationServices.WorkingDatabase()
        Using Ta As Transaction = db.TransactionManager.StartTransaction()
            Dim Lt As LayerTable = DirectCast(Ta.GetObject(db.LayerTableId, OpenMode.ForRead), LayerTable)
            For Each LayId As ObjectId In Lt
                Dim Ltr As LayerTableRecord = DirectCast(Ta.GetObject(LayId, OpenMode.ForRead), LayerTableRecord)
                If Ltr.IsLocked Then Locked.Add(LayId)
            Next
            Ta.Commit()
        End Using
        Return Locked
    End Function

    ''' <summary>
    ''' Only layers in the snapshot are relocked; layers that were unlocked beforehand stay
    ''' unlocked. There is no handler here, so an error propagates to the caller.
    ''' </summary>
    Private Sub RelockLayers(ByVal Locked As ObjectIdCollection)
        Dim db As Database = HostApplicationServices.WorkingDatabase()
        Using Ta As Transaction = db.TransactionManager.StartTransaction()
            For Each LayId As ObjectId In Locked
                Dim Ltr As LayerTableRecord = DirectCast(Ta.GetObject(LayId, OpenMode.ForWrite), LayerTableRecord)
                Ltr.IsLocked = True
            Next
            Ta.Commit()
        End Using
    End Sub

End Class
