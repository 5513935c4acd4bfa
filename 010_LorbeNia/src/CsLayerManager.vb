' Saves, restores and lists named layer states in the working drawing through its
' LayerStateManager, exposed as three commands. SSAVELAYISO stores the current layer settings
' under the fixed name in LAYISO_STATE_NAME, replacing any earlier copy. SSRESTORELAYISO restores
' that same name into the current viewport unless model space is active with TILEMODE 1. SSLISTLSM
' prints the key of each entry in the layer states dictionary, and Option Compare Text makes
' string comparisons here, such as the model space name test, ignore case.
Option Compare Text
Imports System
Imports System.Collections
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core

Public Class CsLayerManager

    ''' <summary>
    ''' One fixed name shared by the save and restore commands, so each save overwrites the single
    ''' state that SSRESTORELAYISO reads back.
    ''' </summary>
    Public Const LAYISO_STATE_NAME As String = "SS_LAYISOL_STATE"

    <CommandMethod("SSRESTORELAYISO")>
    Sub CmdRestoreLSM()
        Dim ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim oTr As Autodesk.AutoCAD.DatabaseServices.Transaction = Db.TransactionManager.StartTransaction

        Dim lt As LayerTable = oTr.GetObject(Db.LayerTableId, OpenMode.ForRead)

        Using oTr
            Try
                Dim oObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId

                oObjId = Db.CurrentSpaceId
                Dim btr As BlockTableRecord = oTr.GetObject(oObjId, OpenMode.ForRead, False)
                Dim tilemode As Integer = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("TILEMODE"))
                ' The empty branch skips the restore only when the current space is model space
                ' and TILEMODE is 1; in a layout, or with TILEMODE 0, the state is restored into
                ' the editor's current viewport.
                If btr.Name = "*MODEL_SPACE" And tilemode = 1 Then
                Else
                    ' RestoreLayerState starts its own transaction from the same manager while oTr
                    ' is still open, and it regenerates the display itself.
                    RestoreLayerState(LAYISO_STATE_NAME, ed.CurrentViewportObjectId)
                End If
                oTr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Only AutoCAD runtime exceptions are caught here; the Using block still disposes
                ' oTr.
                ed.WriteMessage(vbCrLf + "*Error SSRESTORELAYISO*")
            End Try
        End Using
    End Sub

    <CommandMethod("SSLISTLSM")>
    Sub ListLSm()
        ListLayerState()
    End Sub

    <CommandMethod("SSAVELAYISO")>
    Sub SaveLSm()
        SaveLayerState(LAYISO_STATE_NAME)
    End Sub

    ''' <summary>
    ''' An existing state is deleted and saved again from the current settings; either way it is
    ''' saved with ObjectId.Null as its viewport. Failures only print a message, so the caller cannot tell.
    ''' </summary>
    Overloads Shared Sub SaveLayerState(ByVal LayStateName As String)
        ' Same mask value that RestoreLayerState passes, so a restore applies the properties that
        ' this overload saves.
        Dim layerMasks As LayerStateMasks = 531
        SaveLayerState(LayStateName, layerMasks)
    End Sub

    ''' <summary>
    ''' Takes the working database and the active document's editor at call time, so it acts on
    ''' whichever drawing is current when invoked.
    ''' </summary>
    Overloads Shared Sub SaveLayerState(ByVal LayStateName As String, LayerStateMasks As LayerStateMasks)
        Dim Db As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim layerStateMgr As LayerStateManager = Db.LayerStateManager
        Try
            ' An existing state is replaced by one saved from the current settings.
            If layerStateMgr.HasLayerState(LayStateName) Then layerStateMgr.DeleteLayerState(LayStateName)
            layerStateMgr.SaveLayerState(LayStateName, LayerStateMasks, ObjectId.Null)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("*SaveLayerState Error*")
        End Try
    End Sub

    ''' <summary>
    ''' Id names the viewport that the state is applied to. A blank name, a whitespace-only name or
    ''' a name not in the drawing restores nothing, yet the transaction is still committed and the
    ''' display regenerated.
    ''' </summary>
    Shared Sub RestoreLayerState(ByVal LayStateName As String, ByVal Id As Autodesk.AutoCAD.DatabaseServices.ObjectId)
        Dim ed As Autodesk.AutoCAD.EditorInput.Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Autodesk.AutoCAD.DatabaseServices.Database = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase
        Dim Tr As Autodesk.AutoCAD.DatabaseServices.Transaction = Db.TransactionManager.StartTransaction
        Dim layerMasks As LayerStateMasks = 531
        Dim layerStateMgr As LayerStateManager = Db.LayerStateManager
        Try
            ' Trimming lets a padded name match the stored state, e.g. " SS_LAYISOL_STATE "
            ' becomes SS_LAYISOL_STATE; with Option Compare Text the later tests also ignore case.
            LayStateName = Trim(LayStateName)
            'restore layer state, other attributes depend upon layer state also
            If LayStateName <> "" Then
                If layerStateMgr.HasLayerState(LayStateName) Then
                    layerStateMgr.RestoreLayerState(LayStateName, Id, 0, layerMasks)
                End If
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("*RestoreLayerState Error*")
        Finally
            ' Finally runs on success or failure, so the transaction is disposed and the editor
            ' regenerated to show the resulting layer settings.
            Tr.Dispose()
            ed.Regen()
        End Try
    End Sub

    ''' <summary>
    ''' Called by SSLISTLSM; passing True to LayerStatesDictionaryId asks for the dictionary to be
    ''' created if the drawing has none, so a drawing without states prints no names.
    ''' </summary>
    Private Sub ListLayerState()
        Dim Ed As Editor
        Ed = Application.DocumentManager.MdiActiveDocument.Editor

        Dim Db As Autodesk.AutoCAD.DatabaseServices.Database
        Db = Autodesk.AutoCAD.DatabaseServices.HostApplicationServices.WorkingDatabase

        Dim dict As Autodesk.AutoCAD.DatabaseServices.DBDictionary = Nothing

        Using Tr As Transaction = Db.TransactionManager.StartTransaction
            Try
                Dim layerStateMgr As LayerStateManager = Db.LayerStateManager
                dict = Tr.GetObject(Db.LayerStateManager.LayerStatesDictionaryId(True), OpenMode.ForRead)
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Ed.WriteMessage("*Error Ocurred in Loading Layer States*")
            End Try
            Dim et As DictionaryEntry

            'Code to display all Layer States at Command Line
            If dict IsNot Nothing Then
                For Each et In dict
                    ' Each key is a state name; the entry values are not read.
                    Ed.WriteMessage(vbCrLf & "LayerState Name : " & et.Key.ToString())
                Next
            End If
            Tr.Commit()
        End Using

    End Sub
End Class
