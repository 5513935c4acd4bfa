' Strips inline MText formatting across the active drawing from a dialog-driven command.
' CmdTextCleaner shows the dialog in a loop. On OK it gathers model-space ids with
' GetAllsEntitiesIds and optionally applies the chosen text style. It then passes the ids to
' ModEntity, optionally calls ModRefBlock for block definitions, and regenerates the drawing.
' ModEntity and ModRefBlock each record the locked layers, unlock all layers, work inside one
' transaction and then relock the recorded layers. SetColorContents is a string helper that
' rewrites the \C0 to \C255 color codes in MText contents to a single index.
Imports SSAcTools.CsAcAppTools
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry

Public Class CsAcTextCleaner

#Region "Commandes optimisées"
    ''' <summary>
    ''' Entry point of the SSTEXTCLEANER command. It returns at once when the licence status is
    ''' Invalid. A document lock is held across the whole dialog loop, so every database write below
    ''' happens under it.
    ''' </summary>
    <CommandMethod("SSTEXTCLEANER")> Public Sub CmdTextCleaner()
        Dim HasAllObjects As Boolean
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Invalid Then Exit Sub
        Dim DbCurrent As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Using AcadDoc As DocumentLock = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.LockDocument
            Try
                Using AcTextCleaner As New CFAcTextCleaner
                With AcTextCleaner
                    ' The dialog is shown again after each pass until it closes with OK or Cancel.
                    ' Retry, or any other result, falls through the Select and redisplays it.
                    Do
                        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(AcTextCleaner)
                        System.Windows.Forms.Application.DoEvents()
                        Select Case .DialogResult
                            Case System.Windows.Forms.DialogResult.OK
                                ' Only model-space entities are collected. An empty drawing shows
                                ' a warning and sets HasAllObjects to False. A Nothing result
                                ' leaves it at its initial False, so no work is done in either
                                ' case.
                                .ObjectIdColl = GetAllsEntitiesIds()
                                If Not IsNothing(.ObjectIdColl) Then
                                    If .ObjectIdColl.Count > 0 Then
                                        HasAllObjects = True
                                    Else
                                        System.Windows.Forms.MessageBox.Show("Aucun objet dans le dessin !.", "TextCleaner", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        HasAllObjects = False
                                    End If
                                End If
                                If HasAllObjects Then
                                    ' The text style is created or updated before any text is
                                    ' touched, so it already exists in the drawing when the
                                    ' cleanup runs.
                                    If .ChangetextStyle Then
                                        If LorbeNia.CsTextStyle.ExistTextStyle(.TextStyle.Name) Then
                                            LorbeNia.CsTextStyle.SetTextStyle(.TextStyle, True)
                                        Else
                                            LorbeNia.CsTextStyle.CreateTextStyle(.TextStyle, True)
                                        End If
                                    End If
                                    If .ModEntity Then
                                        Ed.WriteMessage(vbCrLf & "Traitement des textes dans le dessin...")
                                        Ed.UpdateScreen()
                                        ModEntity(.ObjectIdColl)
                                    End If
                                    ' Block definitions are handled separately because the
                                    ' model-space ids reach block references but not the MText
                                    ' stored inside their definitions.
                                    If .ModRefBlocks Then
                                        Ed.WriteMessage(vbCrLf & "Traitement des textes dans les Références de blocs...")
                                        Ed.UpdateScreen()
                                        If .ModRefBlocks Then ModRefBlock()
                                    End If
                                    Ed.WriteMessage(vbCrLf & "Régènère le dessin...")
                                    Ed.UpdateScreen()
                                    ' Regen refreshes the display so that edited block definitions
                                    ' show up in their references.
                                    Ed.Regen()
                                End If
                            Case System.Windows.Forms.DialogResult.Retry
                        End Select
                    Loop Until .DialogResult = System.Windows.Forms.DialogResult.OK Or .DialogResult = System.Windows.Forms.DialogResult.Cancel
                End With
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are caught, and the message carries no detail
                ' from the exception.
                Ed.WriteMessage(("SSTEXTCLEANER *Error*"))
                Ed.UpdateScreen()
            End Try
        End Using
    End Sub
#End Region

    Private Ids As ObjectIdCollection

    ''' <summary>
    ''' Returns the ids of all valid, non-erased entities in model space; paper-space layouts are
    ''' not scanned. On a runtime error it prints a message, aborts the transaction and returns
    ''' whatever was collected before the failure, which may be empty.
    ''' </summary>
    Private Function GetAllsEntitiesIds() As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Dim Ids As New Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Using (Trans)
            Try
                Dim Bt As BlockTable = Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite)
                Dim Btr As BlockTableRecord = Trans.GetObject(Bt.Item(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
                ' Step through the Model Space BlockTableRecord
                For Each ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId In Btr
                    If Not ObjId.IsErased And ObjId.IsValid Then
                        Ids.Add(ObjId)
                    End If
                Next
                Trans.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Ed.WriteMessage("GetAllsEntitiesIds *Error*")
                Trans.Abort()
            End Try
        End Using
        Return Ids
    End Function

    ''' <summary>
    ''' Strips inline formatting from every MText in ObjIds. The layers locked beforehand are
    ''' recorded, and all layers are unlocked so entities can be opened ForWrite without a
    ''' locked-layer error. After the Using block, whether the transaction committed or aborted, the
    ''' recorded layers are relocked.
    ''' </summary>
    Private Sub ModEntity(ByVal ObjIds As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection)
        Dim LockedLayers As ObjectIdCollection = CsAcColorCleaner.GetLockedLayerIds()
        LorbeNia.CsLayers.LockLayers(False)
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Using Trans
            Try
                Dim ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId
                Dim Cpt As Integer
                For Each ObjId In ObjIds
                    If Not ObjId.IsErased And ObjId.IsValid Then
                        Dim Entity As Entity = Trans.GetObject(ObjId, OpenMode.ForWrite, False)
                        If TypeOf (Entity) Is MText Then
                            ' A failure on one MText is swallowed, so the rest of the collection
                            ' still gets committed.
                            Try
                                Dim MText As MText = CType(Entity, MText)
                                ' Text returns the contents without formatting codes, so writing
                                ' it back to Contents drops font, color, height and similar
                                ' overrides. For example, contents \C1;Hello become plain Hello.
                                MText.Contents = MText.Text
                            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                            End Try
                        End If
                        '-------------------------------------------------------------------
                        If TypeOf (Entity) Is BlockReference Then
                            Dim BlkRef As BlockReference = CType(Entity, BlockReference)
                            If BlkRef.AttributeCollection.Count > 0 Then
                                For Each AttId As Autodesk.AutoCAD.DatabaseServices.ObjectId In BlkRef.AttributeCollection
                                    Dim AttDbCourant As AttributeReference = Trans.GetObject(AttId, OpenMode.ForWrite, False)
                                    If Not IsNothing(AttDbCourant) Then
                                        Continue For
                                    End If
                                Next
                            End If
                        End If
                        ' Cpt counts every valid entity visited, not only MText, so the reported
                        ' total can exceed the number actually changed.
                        Cpt = Cpt + 1
                    End If
                Next
                Trans.Commit()
                Ed.WriteMessage(vbCrLf & Cpt.ToString & " Entité(s) Modifié(s)")
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Ed.WriteMessage("ModEntity *Error*")
                Trans.Abort()
            End Try
        End Using
        CsAcColorCleaner.RelockLayers(LockedLayers)
    End Sub

    ''' <summary>
    ''' Replaces every \C color code found in Contents with the code for ColorIndex and returns the
    ''' new string. Contents without such codes come back unchanged.
    ''' </summary>
    Private Function SetColorContents(ByVal Contents As String, ByVal ColorIndex As LorbeNia.AcColorIndex) As String
        Dim ListIncluColor As New ArrayList
        ' Codes are scanned from 255 down, so a longer code is listed before any shorter code that
        ' is its prefix. \C25 is therefore replaced before \C2; otherwise replacing \C2 first
        ' would turn \C25 into the new code followed by 5.
        For TestColor As Integer = 255 To 0 Step -1
            If Contents.Contains("\C" & TestColor.ToString) Then
                If Not ListIncluColor.Contains("\C" & TestColor.ToString) Then
                    ListIncluColor.Add("\C" & TestColor.ToString)
                End If
            End If
        Next
        For Each Code As String In ListIncluColor
            ' CType to Short writes the enum's numeric value. With ColorIndex 7, \C25;A\C2;B
            ' becomes \C7;A\C7;B.
            Contents = Contents.Replace(Code, "\C" & CType(ColorIndex, Short).ToString)
        Next
        Return Contents
    End Function

    ''' <summary>
    ''' Strips MText formatting inside every named block definition, so all references to those
    ''' blocks change at once. It uses the same record, unlock and relock layer sequence as
    ''' ModEntity.
    ''' </summary>
    Public Sub ModRefBlock()
        Dim LockedLayers As ObjectIdCollection = CsAcColorCleaner.GetLockedLayerIds()
        LorbeNia.CsLayers.LockLayers(False)
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Try
            Dim Bt As BlockTable = CType(Trans.GetObject(Db.BlockTableId, OpenMode.ForWrite), BlockTable)
            Dim Id As ObjectId
            Dim Cpt As Integer
            For Each Id In Bt
                Dim BtRecord As BlockTableRecord = CType(Trans.GetObject(Id, OpenMode.ForWrite, False), BlockTableRecord)
                ' Names starting with * cover the model and paper space records and anonymous
                ' blocks, and these are skipped. Cpt counts the definitions visited, not the MText
                ' changed.
                If Not BtRecord.Name.StartsWith("*") Then
                    Cpt = Cpt + 1
                    For Each ObjId As ObjectId In BtRecord
                        If Not ObjId.IsErased And ObjId.IsValid Then
                            Dim Entity As Entity = CType(Trans.GetObject(ObjId, OpenMode.ForWrite, False), Autodesk.AutoCAD.DatabaseServices.Entity)
                            If TypeOf (Entity) Is MText Then
                                Dim MText As MText = CType(Entity, MText)
                                MText.Contents = MText.Text
                            End If
                        End If
                    Next
                End If
            Next
            Trans.Commit()
            Ed.WriteMessage(vbCrLf & Cpt.ToString & " Définition(s) de bloc Modifié(s)")
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("ModRefBlock *Error*")
        Finally
            ' Disposing without a commit, as happens after an error, rolls back every change. The
            ' recorded layers are relocked in either case.
            Trans.Dispose()
            CsAcColorCleaner.RelockLayers(LockedLayers)
        End Try
    End Sub

End Class
