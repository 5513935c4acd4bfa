' Defines four AutoCAD commands that report the current space and viewport and walk the viewport
' and layer tables, writing what they find to the command line. Each command opens its own
' transaction on the working database, reads objects through it, commits on success and disposes
' it in Finally. If an AutoCAD exception skips the commit, the uncommitted transaction is rolled
' back when it is disposed. The two layer commands act only outside tiled model space, and only
' the lineweight command writes to the database. Option Compare Text makes the = name comparisons
' in this file case-insensitive.
Option Compare Text
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Public Class CsViewPort
    ''' <summary>
    ''' Prints the name of the block table record for the current space, then the number of the
    ''' viewport the editor reports as current.
    ''' </summary>
    <CommandMethod("SSGETCURRENTSPACE")>
    Public Sub GetCurViewPort()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            Dim spaceId As ObjectId = db.CurrentSpaceId
            Dim currentSpace As BlockTableRecord = tr.GetObject(spaceId, OpenMode.ForRead, False)
            ed.WriteMessage(vbCrLf & "Current Space : " & currentSpace.Name)
            Dim vp_id As ObjectId = ed.CurrentViewportObjectId
            ' An invalid id means the editor has no current viewport entity, so only the space
            ' name is printed.
            If vp_id.IsValid Then
                Dim vp As Viewport = tr.GetObject(vp_id, OpenMode.ForRead, False)
                ed.WriteMessage(vbCrLf & "Current ViewPort : " & vp.Number.ToString)
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            ' AutoCAD runtime exceptions are swallowed without any message, so a failed command
            ' simply prints less.
            If Not (tr Is Nothing) Then
                tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Lists every record of the viewport table, which holds the tiled viewport configurations
    ''' rather than the viewport entities on layouts.
    ''' </summary>
    <CommandMethod("SSGETVIEWPORT")>
    Public Sub GetViewPort()
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Try
            Dim id As ObjectId
            Dim vpTable As ViewportTable = tr.GetObject(db.ViewportTableId, OpenMode.ForRead)
            For Each id In vpTable
                Dim vport As ViewportTableRecord = tr.GetObject(id, OpenMode.ForWrite)
                Dim oid As ObjectId = vport.ObjectId
                tr.GetObject(oid, OpenMode.ForRead, False)
                ed.WriteMessage(vbCrLf & "ViewPort : " & vport.Name)
            Next
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally
            If Not (tr Is Nothing) Then
                tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Prints the name and colour index of every layer, then prints the one exactly named layer a
    ''' second time; no layer is modified.
    ''' </summary>
    <CommandMethod("SSETVPLAYERCOLOR")>
    Public Sub SetVpLayerColor()
        Dim layerId As ObjectId
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Dim LayTbl As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForRead)
        Try
            Dim sId As ObjectId = db.CurrentSpaceId
            Dim currentSpace As BlockTableRecord = tr.GetObject(sId, OpenMode.ForRead, False)
            Dim tileMode As Integer = CType(Application.GetSystemVariable("TILEMODE"), Integer)
            ' Tiled model space (TILEMODE 1) has no layout viewport to work on, so both layer
            ' commands do nothing there.
            If currentSpace.Name = "*MODEL_SPACE" And tileMode = 1 Then
            Else
                Dim idVp As ObjectId = ed.CurrentViewportObjectId
                If idVp.IsValid Then
                    Dim vpList As New ObjectIdCollection
                    Dim vp As Viewport = tr.GetObject(idVp, OpenMode.ForWrite, False)
                    Dim myLayer As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForWrite, True)
                    Dim lytTbl As LayerTableRecord
                    myLayer.GetEnumerator()
                    For Each layerId In myLayer
                        ' Passing True for openErased means erased layer records are visited too.
                        lytTbl = tr.GetObject(layerId, OpenMode.ForWrite, True)
                        Dim str As String = lytTbl.Name
                        ed.WriteMessage(vbCrLf & "LayerName : " & lytTbl.Name)
                        ed.WriteMessage(vbCrLf & "LayerColor : " & lytTbl.Color.ColorIndex.ToString)
                        If str = "BRIROREN_CHASSIS_PROFIL" Then
                            ed.WriteMessage(vbCrLf & "LayerName : " & lytTbl.Name)
                            ed.WriteMessage(vbCrLf & "LayerColor : " & lytTbl.Color.ColorIndex.ToString)
                        End If
                    Next
                    If vpList.Count > 1 Then vp.FreezeLayersInViewport(vpList.GetEnumerator())
                End If
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            tr.Abort()
        Finally
            If Not (tr Is Nothing) Then
                tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets lineweight 0.00 mm on every non-dependent layer whose name starts with the prefix. The
    ''' change is made on the layer record itself, so it applies to that layer everywhere, not as a
    ''' per-viewport override.
    ''' </summary>
    <CommandMethod("SSETVPLAYERLINEWEIGTH")>
    Public Sub CmdSetVpLayerLineWeight()
        Dim layerId As ObjectId
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Dim LayTbl As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForRead)
        Try
            Dim spaceId As ObjectId = db.CurrentSpaceId
            Dim currentSpace As BlockTableRecord = tr.GetObject(spaceId, OpenMode.ForRead, False)
            '====================== Model Space
            Dim tileMode As Integer = CType(Application.GetSystemVariable("TILEMODE"), Integer)
            If currentSpace.Name = "*MODEL_SPACE" And tileMode = 1 Then
            Else
                Dim idVp As ObjectId = ed.CurrentViewportObjectId
                If idVp.IsValid Then
                    Dim vpList As New ObjectIdCollection
                    Dim vp As Viewport = tr.GetObject(idVp, OpenMode.ForWrite, False)
                    Dim myLayer As LayerTable = tr.GetObject(db.LayerTableId, OpenMode.ForWrite, True)
                    Dim lytTbl As LayerTableRecord
                    myLayer.GetEnumerator()
                    For Each layerId In myLayer
                        lytTbl = tr.GetObject(layerId, OpenMode.ForWrite, True)
                        ' Dependent layers are skipped, so only layers defined in this drawing are
                        ' reported and changed.
                        If Not lytTbl.IsDependent Then
                            Dim str As String = lytTbl.Name
                            ed.WriteMessage(vbCrLf & "LayerName : " & lytTbl.Name)
                            ed.WriteMessage(vbCrLf & "LineWeight : " & lytTbl.LineWeight.ToString)
                            ' StartsWith is a .NET method that Option Compare Text does not
                            ' affect, so this prefix match is case-sensitive.
                            If str.StartsWith("BRIROREN_") Then
                                ed.WriteMessage(vbCrLf & "LayerName : " & lytTbl.Name)
                                ed.WriteMessage(vbCrLf & "LineWeight : " & lytTbl.LineWeight.ToString)
                                ' For example, a layer BRIROREN_AXES at LineWeight035 prints
                                ' LineWeight035 twice and holds LineWeight000 once the transaction
                                ' commits.
                                lytTbl.LineWeight = LineWeight.LineWeight000
                            End If

                        End If
                    Next
                    If vpList.Count > 1 Then vp.FreezeLayersInViewport(vpList.GetEnumerator())
                End If
            End If
            tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Aborting rolls back any lineweights already changed earlier in the loop, so a
            ' failure partway through the table leaves every layer as it was.
            tr.Abort()
        Finally
            If Not (tr Is Nothing) Then
                tr.Dispose()
            End If
        End Try
    End Sub
End Class
