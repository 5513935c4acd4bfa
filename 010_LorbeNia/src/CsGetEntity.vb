' Wraps the AutoCAD editor's prompts so that commands can pick entities, selection sets,
' polylines, splines, lines and block references from the active document and get back object ids.
' Each picker starts its own transaction on the working database, opens the picked entity for read
' to check its type, and ends that transaction before returning. Single-pick helpers record the
' pick in shared fields, which callers read through PikedPoint and SelObjId after the call.
' Highlight is the common step that opens entities for write to switch their on-screen
' highlighting. Text comparison mode makes every "=" between strings here case-insensitive, which
' includes the block-name match in GetBlockReference.
Option Compare Text
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports System.Windows.Forms
Imports Application = Autodesk.AutoCAD.ApplicationServices.Core.Application
''' <summary>
''' All members except the command handler are Shared, so the last pick is stored once per process
''' and not once per document or per caller.
''' </summary>
Public Class CsGetEntity

    ''' <summary>
    ''' Holds the point of the most recent successful pick. Failed or rejected picks set it to
    ''' Nothing, which for a Point3d structure is the origin (0,0,0), so a caller cannot tell a
    ''' reset from a real pick at the origin.
    ''' </summary>
    Private Shared m_PikedPoint As Point3d
    ''' <summary>
    ''' Only GetEntity(String) writes this field; the typed pickers below update m_PikedPoint alone,
    ''' so after them SelObjId can still hold an id from an earlier call.
    ''' </summary>
    Private Shared m_SelObjId As ObjectId
    'Propriétés
    Public Shared ReadOnly Property PikedPoint() As Point3d
        Get
            Return m_PikedPoint
        End Get
    End Property
    Public Shared ReadOnly Property SelObjId() As ObjectId
        Get
            Return m_SelObjId
        End Get
    End Property

    ''' <summary>
    ''' Command that asks for one entity and prints its handle on the command line, using the
    ''' overload that returns the full prompt result.
    ''' </summary>
    <CommandMethod("SSGETHANDLE")>
    Public Sub CmdGetHandle()

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim prRes As PromptEntityResult = GetEntity(vbCrLf & "Sélectionnez un Objet : ", True)
        ' GetEntity(String, Boolean) returns Nothing when the prompt throws and a non-OK status on
        ' cancel, so both cases must be checked before ObjectId is read.
        If prRes Is Nothing OrElse prRes.Status <> PromptStatus.OK Then Exit Sub
        Dim selId As ObjectId = prRes.ObjectId

        ' Handle.ToString prints the handle in its hexadecimal form, for example 2A.
        ed.WriteMessage(vbCrLf & "Handle : " & selId.Handle.ToString)

    End Sub

    ''' <summary>
    ''' Collects the id of every entity in model space. Paper-space layouts and block definitions
    ''' are not read.
    ''' </summary>
    Public Shared Function GetAllEntities() As ObjectIdCollection

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction  'Transaction pour accéder potentiellement à la base
        Dim allIds As New ObjectIdCollection   'Collection des ID récupérés
        Try
            'ouverture des tables ou on va lire
            Dim bt As BlockTable = trans.GetObject(db.BlockTableId, OpenMode.ForRead)
            ' The model space record is looked up by its fixed name in the block table.
            Dim btr As BlockTableRecord = trans.GetObject(bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)
            'Itération sur les ID
            For Each soId As ObjectId In btr
                allIds.Add(soId)
            Next
            ' On an AutoCAD error the ids gathered before the failure are still returned, so the
            ' result can be partial and not only empty.
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage("*Error GetAllEntities*")
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return allIds
    End Function

    ''' <summary>
    ''' Gathers entities of one DXF type, either from the whole drawing or through an interactive
    ''' selection, and keeps only those that CsXrecord.IsSSobject accepts for "SELREVEL" and the
    ''' given ObjectsTypes. When SetHighlight is True, HighlightOn then switches highlighting on or
    ''' off for the kept set.
    ''' </summary>
    Public Shared Function GetFilterSelAll(SelAll As Boolean, AcType As String, ObjectsTypes As ArrayList, SetHighlight As Boolean, HighlightOn As Boolean) As ObjectIdCollection

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim SelObjects As New ObjectIdCollection
        Try
            Dim prOptions As New PromptSelectionOptions
            ' Group code 0 filters on entity type names such as "LINE". The selection filter also
            ' accepts comma-separated names, for example "LINE,ARC".
            Dim SelType() As TypedValue = {New TypedValue(DxfCode.Start, AcType)}
            Dim SelFilter As New SelectionFilter(SelType)
            Dim Rs As PromptSelectionResult
            ' SelectAll scans the whole database without asking the user anything; GetSelection
            ' lets the user pick while rejecting objects that fail the filter.
            If SelAll Then
                Rs = ed.SelectAll(SelFilter)
            Else
                Rs = ed.GetSelection(SelFilter)
            End If
            ' A cancelled prompt or a filter that matches nothing gives a non-OK status, and the
            ' method returns an empty collection.
            If Rs.Status <> PromptStatus.OK Then Return SelObjects

            Dim IdsRaw As ObjectIdCollection = New ObjectIdCollection(Rs.Value.GetObjectIds)
            If IdsRaw.Count > 0 Then
                SelObjects.Clear()
                For Each St As ObjectId In IdsRaw
                    ' Example: if 10 LWPOLYLINEs pass the DXF filter and IsSSobject accepts 4 of
                    ' them, only those 4 ids are returned and highlighted.
                    If CsXrecord.IsSSobject(St, "SELREVEL", ObjectsTypes, "") Then SelObjects.Add(St)
                Next
            End If
            'Mise en surbrillance
            If SetHighlight Then Highlight(SelObjects, HighlightOn)

            ' Lets pending Windows messages be processed before control returns to the caller.
            System.Windows.Forms.Application.DoEvents()
            Return SelObjects
        Catch
            Return SelObjects
        End Try

    End Function
    ''' <summary>
    ''' Free multi-object selection with a custom prompt. It never returns Nothing: a cancel or an
    ''' AutoCAD error gives an empty collection.
    ''' </summary>
    Public Shared Function GetSelection(StrPrompt As String) As ObjectIdCollection

        'Retourne la collection d'objets sélectionnés.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim selIds As New ObjectIdCollection
        Try
            Dim prOptions As New PromptSelectionOptions()
            prOptions.MessageForAdding = StrPrompt
            Dim prResult As PromptSelectionResult = ed.GetSelection(prOptions)
            If prResult.Status = PromptStatus.OK Then
                Return New ObjectIdCollection(prResult.Value.GetObjectIds)
            Else
                Return selIds
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return selIds
        End Try
    End Function

    ''' <summary>
    ''' Unlike the overload above, this one returns the SelectionSet itself, or Nothing on cancel or
    ''' error, so callers must test for Nothing. With SingleOnly True the prompt ends after the
    ''' first pick.
    ''' </summary>
    Public Shared Function GetSelection(StrPrompt As String, SingleOnly As Boolean) As SelectionSet

        'Retourne un SelectionSet avec la possibilitée de choisir plusieurs objets.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim prOptions As New PromptSelectionOptions()
            prOptions.MessageForAdding = StrPrompt
            prOptions.SingleOnly = SingleOnly
            Dim prResult As PromptSelectionResult = ed.GetSelection(prOptions)
            If prResult.Status = PromptStatus.OK Then
                Return prResult.Value
            Else
                Return Nothing
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Single pick that updates both shared fields and leaves the picked entity highlighted.
    ''' Callers must un-highlight it with Highlight(id, False).
    ''' </summary>
    Public Shared Function GetEntity(StrPrompt As String) As ObjectId

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status = PromptStatus.OK Then
                m_PikedPoint = prResult.PickedPoint
                m_SelObjId = prResult.ObjectId
                Highlight(prResult.ObjectId, True)
                ed.WriteMessage("1 Objet sélectionné" & vbCrLf)
                Return prResult.ObjectId
            Else
                ' A cancelled or empty pick clears both fields so that PikedPoint and SelObjId do
                ' not report a stale pick.
                m_PikedPoint = Nothing
                m_SelObjId = ObjectId.Null
                Return ObjectId.Null
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD error only the point is reset; m_SelObjId keeps its previous value.
            m_PikedPoint = Nothing
            Return ObjectId.Null
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw prompt result so callers can read the status, the id and the picked point
    ''' themselves. It does not touch the shared fields, and highlighting is optional.
    ''' </summary>
    Public Shared Function GetEntity(StrPrompt As String, SelHighlight As Boolean) As PromptEntityResult

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim prResult As PromptEntityResult = Nothing
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            prResult = ed.GetEntity(prOptions)
            If prResult.Status = PromptStatus.OK Then
                If SelHighlight Then Highlight(prResult.ObjectId, True)
                ed.WriteMessage("1 Objet sélectionné" & vbCrLf)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            prResult = Nothing
        End Try
        Return prResult
    End Function
    ''' <summary>
    ''' Accepts a lightweight polyline (the Polyline class, not Polyline2d or Polyline3d) or a
    ''' spline. When LineToPoly is True, a picked Line can be converted after the user agrees in a
    ''' message box, and the id of the resulting polyline is returned.
    ''' </summary>
    Public Shared Function GetPolyOrSpline(StrPrompt As String, LineToPoly As Boolean) As ObjectId

        'Si LineToPoly=True la conversion automatique d'une ligne en polyligne est autorisée.
        Dim [myBase] As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = [myBase].TransactionManager.StartTransaction()
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status <> PromptStatus.OK Then
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            ed.WriteMessage("1 Objet sélectionné" & vbCrLf)

            'Ouverture en lecture 
            Dim curEnt As Entity = trans.GetObject(prResult.ObjectId, OpenMode.ForRead, False)
            'Si l'objet sélectionné est une polyligne.
            If TypeOf curEnt Is Polyline Or TypeOf curEnt Is Spline Then
                m_PikedPoint = prResult.PickedPoint
                Return prResult.ObjectId
            End If
            ' "And" evaluates both sides, and the Else branch runs whenever this test fails.
            ' Example: a Line picked with LineToPoly False gets the "not a polyline or spline"
            ' warning, the same as a circle.
            If LineToPoly And TypeOf curEnt Is Line Then
                'Demande de conversion en polyligne
                Dim Rp As DialogResult = MessageBox.Show("Cet Objet est une Ligne !." & vbCrLf &
                                                         "Voulez-vous la transformer en Polyligne ?.",
                                                         "Sélectionnez une Polyligne",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.Question)
                If Rp = DialogResult.Yes Then
                    m_PikedPoint = prResult.PickedPoint
                    ' The id returned is the one given by LineToPolyline, not the id of the picked
                    ' line.
                    Return CsPolyline.LineToPolyline(curEnt.ObjectId, False)
                End If
            Else
                MessageBox.Show("Cet Objet n'est pas une Polyligne ou une Spline !.",
                                "Sélectionnez une Polyligne ou une Spline",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Warning)
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            ' Reached only when the user answers No to the conversion question; every other path
            ' returns earlier, and Finally disposes the transaction.
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Multi-selection that keeps only lightweight polylines and splines and reports how many were
    ''' kept. Example: selecting 5 objects of which 3 are polylines prints "3 Objet(s) valide(s)"
    ''' and returns those 3 ids.
    ''' </summary>
    Public Shared Function GetPolyOrSplines(StrPrompt As String) As ObjectIdCollection

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim col As New ObjectIdCollection
        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Try
            Dim prOptions As New PromptSelectionOptions()
            prOptions.MessageForAdding = StrPrompt
            Dim prResult As PromptSelectionResult = ed.GetSelection(prOptions)
            If prResult.Status = PromptStatus.OK Then
                For Each id As ObjectId In prResult.Value.GetObjectIds
                    ' Each selected id is opened for read inside the one transaction started
                    ' above, so every type check shares that transaction.
                    Dim curEnt As Entity = trans.GetObject(id, OpenMode.ForRead, False)
                    If TypeOf curEnt Is Polyline Or TypeOf curEnt Is Spline Then col.Add(id)
                Next
                ed.WriteMessage(vbCrLf & col.Count.ToString & " Objet(s) valide(s)")
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return col
    End Function

    ''' <summary>
    ''' Same flow as GetPolyOrSpline, except that splines are rejected: only a lightweight polyline
    ''' is accepted directly, and a Line can be converted when LineToPoly is True.
    ''' </summary>
    Public Shared Function GetPolyline(StrPrompt As String, LineToPoly As Boolean) As ObjectId

        'Si LineToPoly=True la conversion automatique d'une ligne en polyligne est autorisée.
        Dim Base As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = Base.TransactionManager.StartTransaction()
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status <> PromptStatus.OK Then
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            ed.WriteMessage("1 Objet sélectionné" & vbCrLf)

            'Ouverture en lecture 
            Dim curEnt As Entity = trans.GetObject(prResult.ObjectId, OpenMode.ForRead, False)
            'sélectionnes
            If TypeOf curEnt Is Polyline Then
                m_PikedPoint = prResult.PickedPoint
                Return prResult.ObjectId
            End If
            If LineToPoly And TypeOf curEnt Is Line Then
                'Demande de conversion en polyligne
                Dim Rp As DialogResult = MessageBox.Show("Cet Objet est une Ligne !." & vbCrLf &
                                                         "Voulez-vous la transformer en Polyligne ?.",
                                                         "Sélectionnez une Polyligne",
                                                         MessageBoxButtons.YesNo,
                                                         MessageBoxIcon.Question)
                If Rp = DialogResult.Yes Then
                    m_PikedPoint = prResult.PickedPoint
                    Return CsPolyline.LineToPolyline(curEnt.ObjectId, False)
                End If
            Else
                MessageBox.Show("Cet Objet n'est pas une Polyligne !.", "Sélectionnez une Polyligne", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Accepts only a Line. Any other entity is rejected silently, with no message box, and the
    ''' result stays ObjectId.Null.
    ''' </summary>
    Public Shared Function Getline(StrPrompt As String) As ObjectId

        Dim [myBase] As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = [myBase].TransactionManager.StartTransaction()
        Dim M_IdObj As ObjectId = ObjectId.Null
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status <> PromptStatus.OK Then
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            ed.WriteMessage("1 Objet sélectionné" & vbCrLf)
            'Ouverture en lecture 
            Dim curEnt As Entity = trans.GetObject(prResult.ObjectId, OpenMode.ForRead, False)
            ' The picked point is recorded only for a Line, so after a rejected pick PikedPoint
            ' keeps the value from the previous call.
            If TypeOf curEnt Is Line Then
                m_PikedPoint = prResult.PickedPoint
                M_IdObj = prResult.ObjectId
            End If
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return M_IdObj

    End Function

    ''' <summary>
    ''' Accepts only a Spline and shows a warning for anything else. Both outcomes return from
    ''' inside the Try, so the transaction is never committed and Finally disposes it.
    ''' </summary>
    Public Shared Function GetSpline(StrPrompt As String) As ObjectId

        Dim Base As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = Base.TransactionManager.StartTransaction()
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status <> PromptStatus.OK Then
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
            ed.WriteMessage("1 Objet sélectionné" & vbCrLf)
            'Ouverture en lecture 
            Dim curEnt As Entity = trans.GetObject(prResult.ObjectId, OpenMode.ForRead, False)
            'sélectionnes
            If TypeOf curEnt Is Spline Then
                m_PikedPoint = prResult.PickedPoint
                Return prResult.ObjectId
            Else
                MessageBox.Show("Cette Objet n'est pas une Spline !.", "Sélectionnez une Spline", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                m_PikedPoint = Nothing
                Return ObjectId.Null
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
            ed.WriteMessage("Error ListEntities")
        Finally
            trans.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw id array of a selection, optionally limited to block references. A cancel or
    ''' any exception gives a zero-length array, not Nothing, so callers can loop over the result
    ''' without a check.
    ''' </summary>
    Public Shared Function SelectEnt(OnlyBlock As Boolean) As ObjectId()

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Declaring the array with an upper bound of -1 creates an array with zero elements.
        Dim emptyRes(-1) As ObjectId
        Try
            Dim prOptions As New PromptSelectionOptions
            Dim prResult As PromptSelectionResult
            'Si seul les blocs sont pris en compte.
            If OnlyBlock Then
                ' "INSERT" is the DXF name of block references, so with this filter only blocks
                ' can be selected.
                Dim selType() As TypedValue = {New TypedValue(DxfCode.Start, "INSERT")}
                Dim selFilter As New SelectionFilter(selType)
                prResult = ed.GetSelection(prOptions, selFilter)
            Else
                prResult = ed.GetSelection(prOptions)
            End If
            If prResult.Status = PromptStatus.OK Then
                Return prResult.Value.GetObjectIds
            Else
                Return emptyRes
            End If
        Catch ex As System.Exception
            Return emptyRes
        End Try
    End Function

    ''' <summary>
    ''' Switches highlighting for one entity. Opening for write is needed to call Highlight or
    ''' Unhighlight. Ids that are invalid or erased are skipped, but the transaction is still
    ''' committed.
    ''' </summary>
    Shared Sub Highlight(ObjId As ObjectId, HighlightOn As Boolean)

        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            ' The object is opened only if the id passes the IsValid and IsErased checks,
            ' including the effectively-erased one.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim ent As Entity = DirectCast(trans.GetObject(ObjId, OpenMode.ForWrite, False), Entity)
                If HighlightOn Then
                    ent.Highlight()
                Else
                    ent.Unhighlight()
                End If
            End If
            trans.Commit()
            Exit Sub
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Collection form used by GetFilterSelAll. Everything runs in a single transaction, so one
    ''' AutoCAD error aborts it at the failing id.
    ''' </summary>
    Shared Sub Highlight(idCols As ObjectIdCollection, HighlightOn As Boolean)

        Dim trans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            If idCols IsNot Nothing AndAlso idCols.Count > 0 Then
                For Each St As ObjectId In idCols
                    If HighlightOn Then
                        ' The fourth argument allows erased objects to be opened, so erased ids in
                        ' the collection do not stop the loop.
                        DirectCast(trans.GetObject(St, OpenMode.ForWrite, False, True), Entity).Highlight()
                    Else
                        DirectCast(trans.GetObject(St, OpenMode.ForWrite, False, True), Entity).Unhighlight()
                    End If
                Next
            End If
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Thin wrapper that reduces GetBlockReference to an id, with ObjectId.Null when no matching
    ''' block was picked.
    ''' </summary>
    Public Shared Function SelectBlock(StrPrompt As String, Optional StrBlockName As String = "") As ObjectId

        Dim Br As BlockReference = GetBlockReference(StrPrompt, StrBlockName)
        If Br Is Nothing Then Return ObjectId.Null
        Return Br.ObjectId
    End Function

    ''' <summary>
    ''' Picks one entity and returns it as a block reference when it is one and, if a name is given,
    ''' when its name matches. PikedPoint is set only on a match and reset in every other case.
    ''' </summary>
    Public Shared Function GetBlockReference(StrPrompt As String, Optional StrBlockName As String = "") As BlockReference

        'Retourne une référence en fonction du nom du bloc transmis.
        'S'il n'y a pas de nom de Block transmis, tout bloc est accepté.

        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim trans As Transaction = db.TransactionManager.StartTransaction()
        Dim Br As BlockReference = Nothing
        Try
            Dim prOptions As New PromptEntityOptions(StrPrompt)
            Dim prResult As PromptEntityResult = ed.GetEntity(prOptions)
            If prResult.Status <> PromptStatus.OK Then
                m_PikedPoint = Nothing
            Else
                Dim curEnt As Entity = trans.GetObject(prResult.ObjectId, OpenMode.ForRead, False)
                'sélectionnes
                If TypeOf curEnt Is BlockReference Then
                    If StrBlockName = "" Then
                        m_PikedPoint = prResult.PickedPoint
                        Br = DirectCast(curEnt, BlockReference)
                    Else
                        ' The name comes from CsDynBlocks.GetDynBlocName and is compared under
                        ' text comparison mode, so "Porte" matches "PORTE". An empty StrBlockName
                        ' skips this test and accepts any block reference.
                        If CsDynBlocks.GetDynBlocName(DirectCast(curEnt, BlockReference)) = StrBlockName Then
                            m_PikedPoint = prResult.PickedPoint
                            Br = DirectCast(curEnt, BlockReference)
                        Else
                            m_PikedPoint = Nothing
                        End If
                    End If
                Else
                    m_PikedPoint = Nothing
                End If
            End If
            ' The reference was opened for read only, so the commit changes nothing in the
            ' drawing. Callers of SelectBlock use only Br.ObjectId from the returned object.
            trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            trans.Abort()
        Finally
            trans.Dispose()
        End Try
        Return Br
    End Function

End Class
