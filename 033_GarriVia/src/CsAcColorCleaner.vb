' The SSCOLORCLEANER command shows a modal dialog, then gives a chosen colour index to every
' entity whose colour value is RGB 0,0,0, and rewrites MText inline colour codes \C0; and \c0; to
' that index. Model space ids come from GetAllsEntitiesIds and go to ModEntity; ModRefBlock walks
' block definitions itself. Both modifiers snapshot the locked layers with GetLockedLayerIds and
' call CsLayers.LockLayers(False) before editing in one transaction. They then call RelockLayers
' on that snapshot. The active document stays locked for the whole command.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports LorbeNia
Imports System.Runtime.InteropServices
Imports System.Drawing


Public Class CsAcColorCleaner

#Region "Enumeration"

  Private Ids As ObjectIdCollection

#End Region

#Region "Command Autocad"

  ''' <summary>
  ''' The dialog is shown again until it returns OK or Cancel. Retry, or any other result, loops
  ''' back with the form's current values kept.
  ''' </summary>
  <CommandMethod("SSCOLORCLEANER")> Public Sub CmdColorCleaner()

    ' Test Licence invalide.
    If CsAcAppTools.AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Failed Then Exit Sub

    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    ' Default values handed to the form are hold index 0 and new index 252, each also converted to
    ' a System.Drawing.Color by CsColor.AciToColor.
    Dim HoldColorIndex As Short = 0
    Dim HoldColorRgb As Color = CsColor.AciToColor(HoldColorIndex)
    Dim NewColorIndex As Short = 252
    Dim NewColorRgb As Color = CsColor.AciToColor(NewColorIndex)
    ' Stays False unless a non-empty id collection is found, so nothing is modified or regenerated
    ' when model space is empty.
    Dim CadNormValid As Boolean

    ' Lock du Document.
    Dim Doc As DocumentLock = Application.DocumentManager.MdiActiveDocument.LockDocument()
    Try
      Dim CleanerForm As New CFAcColorCleaner

      With CleanerForm

        ' Initialize.
        .HoldColorIndex = HoldColorIndex
        .HoldColorRgb = HoldColorRgb
        .NewColorIndex = NewColorIndex
        .NewColorRgb = NewColorRgb

        Do
          ' Lancement de la Form.
          Application.ShowModalDialog(CleanerForm)
          Windows.Forms.Application.DoEvents()

          ' Only NewColorIndex is passed on. The colour that gets replaced is fixed to RGB 0,0,0
          ' inside ModEntity and ModRefBlock, whatever HoldColorIndex holds.
          Select Case .DialogResult
            Case Windows.Forms.DialogResult.OK
              ' Recup des datas trhead Form.
              HoldColorIndex = .HoldColorIndex
              HoldColorRgb = .HoldColorRgb
              NewColorIndex = .NewColorIndex
              NewColorRgb = .NewColorRgb

              ' Swap Data.
              .ObjectIdColl = GetAllsEntitiesIds()

              ' Test si on a des datas.
              If .ObjectIdColl IsNot Nothing Then
                If .ObjectIdColl.Count > 0 Then
                  CadNormValid = True
                Else
                  MessageBox.Show("Aucun objet dans le dessin !.", "ColorCleaner", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                  CadNormValid = False
                End If
              End If

              ' Traitement des Alias si on a des datas.
              If CadNormValid Then
                ' Test la destination
                If .ModEntity Then
                  Edt.WriteMessage(vbCrLf & "Traitement des Couleurs dans le dessin...")
                  Edt.UpdateScreen()
                  ModEntity(.ObjectIdColl, NewColorIndex)
                End If
                If .ModRefBlocks Then
                  Edt.WriteMessage(vbCrLf & "Traitement des Couleurs dans les Références de blocs...")
                  Edt.UpdateScreen()
                  If .ModRefBlocks Then ModRefBlock(NewColorIndex)
                End If

                Edt.WriteMessage(vbCrLf & "Régènère le dessin...")
                Edt.UpdateScreen()
                ' Regenerates so the new colours and MText contents are redrawn after both
                ' commits.
                Edt.Regen()
              End If

            Case Windows.Forms.DialogResult.Retry
          End Select

        Loop Until .DialogResult = Windows.Forms.DialogResult.OK Or .DialogResult = Windows.Forms.DialogResult.Cancel

      End With

    Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
      Edt.WriteMessage("SSColorCleaner *Error*")
      Edt.UpdateScreen()
    Finally
      ' Releases the document lock on every path, including after an AutoCAD exception.
      Doc.Dispose()
    End Try

  End Sub

#End Region

#Region "Routine"

  ''' <summary>
  ''' Collects the ids of model space entities only, reading in a transaction that writes nothing.
  ''' Erased or invalid ids are left out. If an AutoCAD exception occurs, the ids gathered before it
  ''' are still returned and the caller sees a partial list.
  ''' </summary>
  Private Function GetAllsEntitiesIds() As ObjectIdCollection

    Dim Ids As New ObjectIdCollection
    Dim En As BlockTableRecordEnumerator = Nothing
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Dim Ta As Transaction = Db.TransactionManager.StartTransaction

    Using Ta
      Try
        Dim Bt As BlockTable = DirectCast(Ta.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)
        Dim Btr As BlockTableRecord = DirectCast(Ta.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead), BlockTableRecord)

        ' Boucle des objects.
        Try
          En = Btr.GetEnumerator()
          Do While En.MoveNext()
            Dim Id As ObjectId = En.Current
            If Not Id.IsErased And Id.IsValid Then
              Ids.Add(Id)
            End If
          Loop
        Finally
          If En IsNot Nothing Then
            En.Dispose()
          End If
        End Try

        Ta.Commit()
      Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
        Edt.WriteMessage("GetAllsEntitiesIds *Error*")
        Ta.Abort()
      End Try
    End Using

    Return Ids

  End Function

  ''' <summary>
  ''' Recolours the given entities in a single transaction. Any AutoCAD exception outside the
  ''' per-entity guards aborts every change, yet layers are still relocked afterwards.
  ''' </summary>
  Private Sub ModEntity(ByVal ObjIds As ObjectIdCollection, ByVal NewColorIndex As Short)

    Dim Ta As Transaction
    Dim En As IEnumerator = Nothing
    Dim Id As ObjectId
    ' Unlock Layer, keeping the layers that were locked so they can be locked again.
    Dim LockedLayers As ObjectIdCollection = GetLockedLayerIds()
    Call CsLayers.LockLayers(False)
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Ta = Db.TransactionManager.StartTransaction
    Using Ta
      Try
        Dim Count As Integer
        Dim Ent As Entity
        Try
          En = ObjIds.GetEnumerator()
          Do While En.MoveNext()
            Id = CType(En.Current, ObjectId)
            If Not Id.IsErased And Id.IsValid Then
              ' Init  de l'entité.
              Ent = DirectCast(Ta.GetObject(Id, OpenMode.ForWrite, False), Entity)

              ' Détail des entités.
              Try
                ' An exception while reading or setting the colour is swallowed; that entity keeps
                ' its colour and the loop goes on.
                If Ent.Color.ColorValue = Color.FromArgb(0, 0, 0) Then Ent.ColorIndex = NewColorIndex
              Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
              End Try
              If TypeOf Ent Is MText Then
                Try
                  Dim MtextObj As MText = DirectCast(Ent, MText)
                  ' Turns an inline black colour code into the new index, for example "\C0;"
                  ' becomes MText.ColorChange followed by "252;" when NewColorIndex is 252. Both
                  ' letter cases are replaced as separate passes.
                  MtextObj.Contents = MtextObj.Contents.Replace("\C0;", MText.ColorChange & NewColorIndex.ToString & ";")
                  MtextObj.Contents = MtextObj.Contents.Replace("\c0;", MText.ColorChange & NewColorIndex.ToString & ";")
                Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
                End Try
              End If
            End If
            ' Counts every id walked, including erased, invalid and unchanged ones, so the message
            ' reports the size of the list rather than the number recoloured.
            Count += 1
          Loop
        Finally
          ' The collection's enumerator is disposed only if it implements IDisposable.
          If TypeOf En Is IDisposable Then
            TryCast(En, IDisposable).Dispose()
          End If
        End Try
        ' Commit le dessin.
        Ta.Commit()
        Edt.WriteMessage(vbCrLf & Count.ToString & " Entité(s) Modifié(s)")
      Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
        Edt.WriteMessage("ModEntity *Error*")
        Ta.Abort()
      End Try
    End Using
    RelockLayers(LockedLayers)

  End Sub

  ''' <summary>
  ''' Applies the same black-to-index rule and MText rewrite to the contents of block definitions.
  ''' Every block table record is opened ForWrite, but names starting with "*" are skipped, which
  ''' excludes model and paper space and anonymous blocks. Model space is left to ModEntity.
  ''' </summary>
  Public Sub ModRefBlock(ByVal NewColorIndex As Short)

    Dim myBt As BlockTable
    Dim myId As ObjectId
    Dim idx As Integer
    ' Unlock Layer, keeping the layers that were locked so they can be locked again.
    Dim LockedLayers As ObjectIdCollection = GetLockedLayerIds()
    Call CsLayers.LockLayers(False)
    Dim Edt As Editor = Application.DocumentManager.MdiActiveDocument.Editor
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Dim Ta As Transaction = Db.TransactionManager.StartTransaction

    Try
      myBt = DirectCast(Ta.GetObject(Db.BlockTableId, OpenMode.ForRead), BlockTable)

      ' Boucle des BlockDefinitions.
      For Each myId In myBt
        Dim BlockRec As BlockTableRecord = CType(Ta.GetObject(myId, OpenMode.ForWrite, False), BlockTableRecord)

        ' Filter les Blocks * (Layout).
        If Not BlockRec.Name.StartsWith("*") Then
          ' Counts each non-"*" definition visited, whether or not any entity in it changed.
          idx += 1
          For Each Id As ObjectId In BlockRec
            If Not Id.IsErased And Id.IsValid Then
              Dim Ent As Entity = DirectCast(Ta.GetObject(Id, OpenMode.ForWrite, False), Entity)
              Try
                If Ent.Color.ColorValue = Color.FromArgb(0, 0, 0) Then Ent.ColorIndex = NewColorIndex
              Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
              End Try
              If TypeOf Ent Is MText Then
                Try
                  Dim MtextObj As MText = DirectCast(Ent, MText)
                  MtextObj.Contents = MtextObj.Contents.Replace("\C0;", MText.ColorChange & NewColorIndex.ToString & ";")
                  MtextObj.Contents = MtextObj.Contents.Replace("\c0;", MText.ColorChange & NewColorIndex.ToString & ";")
                Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
                End Try
              End If
            End If
          Next
        End If
      Next

      ' Commit le dessin.
      Ta.Commit()
      Edt.WriteMessage(vbCrLf & idx.ToString & " Définition(s) de bloc Modifié(s)")
    Catch eAutoCAD As Autodesk.AutoCAD.Runtime.Exception
      ' On this path no commit has run, so disposing the transaction in Finally discards every
      ' change made to the definitions.
      Edt.WriteMessage("ModRefBlock *Error*")
    Finally
      ' Close.
      Ta.Dispose()
    End Try
    RelockLayers(LockedLayers)

  End Sub

  ''' <summary>
  ''' Returns the ids of layers locked at the moment of the call, read in a transaction that changes
  ''' nothing.
  ''' </summary>
  Friend Shared Function GetLockedLayerIds() As ObjectIdCollection

    Dim LockedIds As New ObjectIdCollection
    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Using Ta As Transaction = Db.TransactionManager.StartTransaction
      Dim Lt As LayerTable = DirectCast(Ta.GetObject(Db.LayerTableId, OpenMode.ForRead), LayerTable)
      For Each LayId As ObjectId In Lt
        Dim Ltr As LayerTableRecord = DirectCast(Ta.GetObject(LayId, OpenMode.ForRead), LayerTableRecord)
        If Ltr.IsLocked Then LockedIds.Add(LayId)
      Next
      Ta.Commit()
    End Using
    Return LockedIds

  End Function

  ''' <summary>
  ''' Sets IsLocked on each given layer in one transaction. An empty collection commits a
  ''' transaction with no changes.
  ''' </summary>
  Friend Shared Sub RelockLayers(ByVal LockedIds As ObjectIdCollection)

    Dim Db As Database = HostApplicationServices.WorkingDatabase
    Using Ta As Transaction = Db.TransactionManager.StartTransaction
      For Each LayId As ObjectId In LockedIds
        Dim Ltr As LayerTableRecord = DirectCast(Ta.GetObject(LayId, OpenMode.ForWrite), LayerTableRecord)
        Ltr.IsLocked = True
      Next
      Ta.Commit()
    End Using

  End Sub

#End Region

End Class
