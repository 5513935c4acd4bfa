' PFT lists basic properties of selected entities on the command line. It uses the pickfirst
' selection when there is one, clearing it afterwards, and otherwise prompts for objects. Each
' entity is then read in a transaction to print its type, handle, layer, linetype, lineweight,
' color index and color, plus the center and radius for circles.
Imports System
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Namespace SelectionTest
Public Class PickfirstTestCmds

    ' Main command function
    <CommandMethod("PFT", CommandFlags.UsePickSet Or CommandFlags.Redraw)>
    Public Shared Sub PickFirstTest()
        ' Get the current document and editor
        Dim cDoc As Document = Application.DocumentManager.MdiActiveDocument
        Dim AcEditor As Editor = cDoc.Editor

        Try
            ' Get the pickfirst selection set
            Dim AcSetResult As PromptSelectionResult = AcEditor.SelectImplied()
            If AcSetResult.Status = PromptStatus.Error Then
                ' If there was no selection,
                ' ask the user to select entities
                Dim AcSelOptions As New PromptSelectionOptions()
                AcSelOptions.MessageForAdding = _
                                 vbLf & "Select objects to list: "
                ' A cancelled prompt leaves a status other than OK, so nothing is listed.
                AcSetResult = AcEditor.GetSelection(AcSelOptions)
            Else
                ' If there was a pickfirst selection, clear it
                Dim EmptyIds() As ObjectId
                ' Clears the pickfirst set so the objects are no longer preselected after the
                ' command; their IDs are already held in AcSetResult.
                AcEditor.SetImpliedSelection(EmptyIds)
            End If
            ' If the previous selection or selection attempt
            ' was successful, list the selected entities 
            If AcSetResult.Status = PromptStatus.OK Then
                ' Entities are only opened for read. The transaction is committed on success,
                ' aborted on an AutoCAD exception, and disposed in Finally either way.
                Dim cTransAc As Transaction = cDoc.TransactionManager.StartTransaction
                Try
                    For Each AcObjId As ObjectId In AcSetResult.Value.GetObjectIds
                        Dim AcEntity As Entity = cTransAc.GetObject(AcObjId, OpenMode.ForRead)
                        AcEditor.WriteMessage(vbLf & "Type:        " & _
                                 AcEntity.GetType.ToString)
                        AcEditor.WriteMessage(vbLf & "  Handle:    " & _
                                 AcEntity.Handle.ToString)
                        AcEditor.WriteMessage(vbLf & "  Layer:      " & _
                                 AcEntity.Layer.ToString)
                        AcEditor.WriteMessage(vbLf & "  Linetype:  " & _
                                 AcEntity.Linetype.ToString)
                        AcEditor.WriteMessage(vbLf & "  Lineweight: " & _
                                 AcEntity.LineWeight.ToString)
                        AcEditor.WriteMessage(vbLf & "  ColorIndex: " & _
                                 AcEntity.ColorIndex.ToString)
                        AcEditor.WriteMessage(vbLf & "  Color:      " & _
                                 AcEntity.Color.ToString)

                        ' Only circles get the extra geometry lines; other types show just the
                        ' common entity properties.
                        If TypeOf AcEntity Is Circle Then
                            Dim cir As Circle = CType(AcEntity, Circle)
                            AcEditor.WriteMessage(vbLf & "  Center:  " & _
                                     cir.Center.ToString)
                            AcEditor.WriteMessage(vbLf & "  Radius:  " & _
                                     cir.Radius.ToString)
                        End If
                    Next
                    cTransAc.Commit()
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    AcEditor.WriteMessage(ex.Message)
                    cTransAc.Abort()
                Finally
                    cTransAc.Dispose()
                End Try
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Catches AutoCAD exceptions raised by the selection calls themselves.
            AcEditor.WriteMessage(ex.Message)
        End Try
    End Sub

End Class
End Namespace
