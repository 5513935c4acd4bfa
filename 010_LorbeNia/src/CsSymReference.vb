' Moves reference lists between AutoCAD entities and a typed DsReference DataSet so they can be
' edited outside the drawing and written back. Each entity keeps its references in an xrecord
' named SS_REF_XRECORD, stored as a flat list with ten slots per reference. GetCollReference
' decodes that list and SetXrdReference encodes it. GetXrdReference prompts for a selection and
' hands it to GetIdsReference, which fills four tables keyed by the entity handle value.
' SetDataChanged takes such a DataSet back; for entity rows flagged DataChanged it updates the
' information item and replaces or clears the stored references.
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Windows.Forms

Imports MelviBex
Imports TelreNex

Imports acApp = Autodesk.AutoCAD.ApplicationServices.Core.Application

Public Class CsSymReference

#Region " GESTION DES REFERENCES VIA SSAWDATAS "


    ''' <summary>
    ''' Single shared DataSet reused by every GetIdsReference call. Its tables are cleared and
    ''' refilled there and the same object is returned, so a caller still holding an earlier result
    ''' sees it change.
    ''' </summary>
    Private Shared Ds_Reference As TelreNex.DsReference = New TelreNex.DsReference

    ''' <summary>
    ''' Writes edits from a DsReference DataSet back to the drawing. Each TblEntity row with
    ''' DataChanged = True has its handle value turned back into an ObjectId in the working
    ''' database. Désignation and NbReference are copied into the entity's information item, and the
    ''' TblReference rows with the same handle replace its stored references. The messages in
    ''' Finally report how many rows completed and how many did not.
    ''' </summary>
    Public Shared Sub SetDataChanged(ByVal ds As DataSet)
        Dim edt As Editor = acApp.DocumentManager.MdiActiveDocument.Editor
        Dim ndb As Database = HostApplicationServices.WorkingDatabase

        ' Number of flagged rows; Finally compares it with TotalUpdated, so a row that throws is
        ' counted as an error.
        Dim TotalClosed As Integer = 0
        Dim TotalUpdated As Integer = 0

        Try
            '
            Dim dteEntity As DsReference.TblEntityDataTable = ds.Tables.Item("TblEntity")
            ' The tables are looked up by name and used as the typed DsReference tables, so ds
            ' must carry tables of those types, such as the DataSet returned by GetIdsReference.
            Dim dteReference As DsReference.TblReferenceDataTable = ds.Tables.Item("TblReference")
            '
            Dim entLong As Long
            Dim entHand As Handle
            '
            Dim EntitySelection As String = "DataChanged = True"
            ' When no row is flagged, all work is skipped and only the Finally message with zero
            ' updates is written.
            Dim EntityRows() As DataRow = dteEntity.Select(EntitySelection)
            '
            If EntityRows.Length > 0 Then
                '
                TotalClosed = EntityRows.Length
                edt.WriteMessage(TotalClosed.ToString & " Object(s) Modifié(s)" + vbCrLf)
                '
                Dim entRow As DsReference.TblEntityRow
                '
                For Each entRow In EntityRows
                    '
                    entLong = entRow.Handle
                    ' The row holds Handle.Value as a Long (see GetIdsReference), so the rebuilt
                    ' Handle maps back to the same object. GetObjectId is called with
                    ' createIfNotFound set to False.
                    entHand = New Handle(entLong)
                    '
                    Dim entId As ObjectId = ndb.GetObjectId(False, entHand, 0)
                    '
                    Dim infItem As InformationItem = CsSymInformations.GetXrdInformations(entId)
                    ' Only these two fields of the information item come from the row; every other
                    ' field keeps what is stored on the entity.
                    infItem.Désignation = entRow.Désignation
                    infItem.NbReference = entRow.NbReference
                    CsSymInformations.SetInformations(entId, infItem)
                    '
                    '***********************
                    'MISE A JOUR REFERENCES
                    '***********************
                    '
                    EntitySelection = "Handle=" & entRow.Handle.ToString
                    ' When rows are found, they replace the stored list through SetXrdReference.
                    ' When there are none, ClearReferences removes the xrecord, because
                    ' SetXrdReference writes nothing for an empty collection and the old list
                    ' would remain.
                    Dim refRows() As DataRow = dteReference.Select(EntitySelection)
                    '
                    If refRows.Length > 0 Then
                        '
                        Dim refRow As DsReference.TblReferenceRow
                        Dim refCol As ReferenceColl = New ReferenceColl
                        '
                        For Each refRow In refRows
                            ' One ReferenceItem per row, copying the same six fields that
                            ' GetIdsReference put into TblReference.
                            Dim refItem As ReferenceItem = New ReferenceItem
                            refItem.Tarif = refRow.Tarif
                            refItem.NoArticle = refRow.NoArticle
                            refItem.Désignation = refRow.Désignation
                            refItem.Qte = refRow.Qte
                            refItem.NoPrincipal = refRow.NoPrincipal
                            refItem.BaseName = refRow.BaseName
                            refCol.Add(refItem)
                        Next
                        '
                        SetXrdReference(entId, refCol)
                        '
                    Else
                        '
                        ClearReferences(entId)
                        '
                    End If
                    '
                    TotalUpdated += 1
                    '
                Next
                '
            End If
            '
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; the loop stops at the failing row,
            ' so later rows are not processed.
            MessageBox.Show("Erreur lors de la Mise à jour des Réferences !." + vbCrLf + ex.Message, "SetDataChanged", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Example: 5 flagged rows with a failure on the third leave TotalUpdated at 2, so "2
            ' Object(s) Mis à jour" and "3 Erreur(s)" are written.
            edt.WriteMessage(TotalUpdated.ToString & " Object(s) Mis à jour" + vbCrLf)
            If TotalClosed > TotalUpdated Then edt.WriteMessage((TotalClosed - TotalUpdated).ToString & " Erreur(s)" + vbCrLf)
        End Try
        '
    End Sub

    ''' <summary>
    ''' Prompts the user for objects and returns the filled DataSet from GetIdsReference, or Nothing
    ''' when the selection is empty.
    ''' </summary>
    Public Shared Function GetXrdReference() As DsReference
        '
        Dim dsReference As DsReference = Nothing
        Dim IdsSelection As ObjectIdCollection = New ObjectIdCollection
        '
        '******************************
        'SELECTION DES OBJETS
        '******************************
        '
        IdsSelection = CsGetEntity.GetSelection(vbCrLf & "Sélectionnez des Objets : ")
        '
        If IdsSelection.Count > 0 Then
            '
            dsReference = GetIdsReference(IdsSelection)
            '
        End If
        '
        Return dsReference
        '
    End Function

    ''' <summary>
    ''' Fills the shared DataSet from the given ids. Each valid, non-erased entity that has an
    ''' extension dictionary and an information item gets one row in TblEntity, TblApplication and
    ''' TblSymbole, plus one TblReference row per stored reference, all carrying its handle value.
    ''' Returns Nothing for an empty collection, in which case the tables are left as they were.
    ''' </summary>
    Public Shared Function GetIdsReference(ByVal idCols As ObjectIdCollection) As DsReference

        Dim GetReference As DsReference = Nothing

        If idCols.Count > 0 Then
            '
            Ds_Reference.Tables("TblApplication").Clear()
            ' All four tables are emptied first, so rows from a previous selection do not mix with
            ' this one.
            Ds_Reference.Tables("TblSymbole").Clear()
            Ds_Reference.Tables("TblReference").Clear()
            Ds_Reference.Tables("TblEntity").Clear()
            '
            Dim obj As ObjectId
            Using objTr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                '
                Try
                    '
                    For Each obj In idCols
                        '
                        Dim qEnt As Entity
                        ' Stays empty for entities that are not block references, so their
                        ' BlockName is blank.
                        Dim vBlo As String = ""
                        '
                        If obj.IsValid And Not obj.IsErased And Not obj.IsEffectivelyErased Then
                            '
                            qEnt = objTr.GetObject(obj, OpenMode.ForRead, False)
                            '
                            If qEnt.ExtensionDictionary <> Nothing Then
                                '
                                If TypeOf qEnt Is BlockReference Then
                                    '
                                    vBlo = CsDynBlocks.GetDynBlocName(DirectCast(qEnt, BlockReference))
                                    '
                                End If
                                '
                                Dim infItem As InformationItem = CsSymInformations.GetXrdInformations(obj)
                                '
                                If Not infItem Is Nothing Then
                                    '
                                    Dim dr_Entity As DsReference.TblEntityRow = Ds_Reference.Tables("TblEntity").NewRow
                                    '
                                    With dr_Entity
                                        ' The handle value as a Long is the key that links rows
                                        ' across the tables; SetDataChanged rebuilds the Handle
                                        ' from it.
                                        .Handle = qEnt.ObjectId.Handle.Value
                                        .ObjectType = infItem.ObjectType
                                        .EntityName = qEnt.GetType.Name
                                        .BlockName = vBlo
                                        .LayerName = qEnt.Layer
                                        .Désignation = infItem.Désignation
                                        .NbReference = infItem.NbReference
                                    End With
                                    '
                                    Ds_Reference.Tables("TblEntity").Rows.Add(dr_Entity)
                                    '
                                    Dim dr_Application As DsReference.TblApplicationRow = Ds_Reference.Tables("TblApplication").NewRow
                                    '
                                    With dr_Application
                                        .Handle = qEnt.ObjectId.Handle.Value
                                        .AppName = infItem.AppName
                                        .AppVersion = infItem.AppVersion
                                        .AppGroupe = infItem.AppGroupe
                                        .AppModule = infItem.AppModule
                                        .AppMacro = infItem.AppMacro
                                    End With
                                    '
                                    Ds_Reference.Tables("TblApplication").Rows.Add(dr_Application)
                                    '
                                    Dim dr_Symbole As DsReference.TblSymboleRow = Ds_Reference.Tables("TblSymbole").NewRow
                                    '
                                    With dr_Symbole
                                        .Handle = qEnt.ObjectId.Handle.Value
                                        .ObjectType = infItem.ObjectType
                                        .BlockName = infItem.BlockName
                                        .FileName = infItem.FileName
                                        .Tarif = infItem.Tarif
                                        .NoArticle = infItem.NoArticle
                                        .Désignation = infItem.Désignation
                                        .Qte = infItem.Qte
                                        ' Vue is stored as text, converted by
                                        ' CsSymInformations.GetStringTypeView.
                                        .Vue = CsSymInformations.GetStringTypeView(infItem.Vue)
                                        .NoTroncon = infItem.NoTroncon
                                        .Longueur = infItem.Longueur
                                    End With
                                    '
                                    Ds_Reference.Tables("TblSymbole").Rows.Add(dr_Symbole)
                                    '
                                    Dim xrdReferencesCol As ReferenceColl = GetCollReference(qEnt.ObjectId)
                                    '
                                    If xrdReferencesCol.Count > 0 Then
                                        '
                                        Dim xrdReference As ReferenceItem
                                        '
                                        For Index As Integer = 0 To xrdReferencesCol.Count - 1
                                            '
                                            xrdReference = xrdReferencesCol.Item(Index)
                                            '
                                            Dim dr_Reference As DsReference.TblReferenceRow = Ds_Reference.Tables("TblReference").NewRow
                                            '
                                            With dr_Reference
                                                ' Each decoded reference becomes one row, so an
                                                ' entity with several references has several rows
                                                ' sharing the same handle value.
                                                .Handle = qEnt.ObjectId.Handle.Value
                                                .Tarif = xrdReference.Tarif
                                                .NoArticle = xrdReference.NoArticle
                                                .Désignation = xrdReference.Désignation
                                                .Qte = xrdReference.Qte
                                                .NoPrincipal = xrdReference.NoPrincipal
                                                .BaseName = xrdReference.BaseName
                                            End With
                                            '
                                            Ds_Reference.Tables("TblReference").Rows.Add(dr_Reference)
                                            '
                                        Next
                                        '
                                    End If
                                    '
                                End If
                                '
                            End If
                            '
                        End If
                        '
                    Next
                    '
                    objTr.Commit()
                    '
                    GetReference = Ds_Reference
                    '
                Catch ex As Autodesk.AutoCAD.Runtime.Exception
                    ' The message is shown, the transaction is aborted and GetReference stays
                    ' Nothing. The caller therefore gets Nothing, although the shared tables may
                    ' already hold rows added before the failure.
                    MessageBox.Show("Erreur lors de la collecte des Réferences !." + vbCrLf + ex.Message, "GetHldXrdRef", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objTr.Abort()
                End Try
                '
            End Using
            '
        End If
        '
        Return GetReference
        '
    End Function

    ''' <summary>
    ''' Decodes one object's SS_REF_XRECORD list into ReferenceItems, in blocks of ten entries per
    ''' reference. Slots 0 and 1 hold tarif parts, 2 the article number, 3 the designation, 4 the
    ''' quantity, 5 the main flag and 6 the base name; 7 to 9 are not read. Returns an empty
    ''' collection when the object is invalid or erased, has no extension dictionary, or has no
    ''' entries.
    ''' </summary>
    Public Shared Function GetCollReference(ByVal ObjId As ObjectId) As ReferenceColl
        '
        Dim refColl As ReferenceColl = New ReferenceColl

        ' Read-only transaction, committed on success and aborted on an AutoCAD exception. In the
        ' failure case, the items decoded so far are still returned.
        Using objTr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
            '
            Try
                '
                If (ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased) Then
                    '
                    Dim ent As DBObject = objTr.GetObject(ObjId, OpenMode.ForRead, False)
                    '
                    If ent.ExtensionDictionary <> Nothing Then
                        '
                        Dim xrec As ArrayList = New ArrayList
                        '
                        xrec = CsXrecord.GetXrecord("SS_REF_XRECORD", ObjId)
                        '
                        If xrec.Count > 0 Then
                            '
                            Dim items As Integer = (xrec.Count - 1) / 10
                            '
                            If items > 0 Then
                                '
                                For Index As Integer = 0 To items - 1
                                    '
                                    Dim refItem As ReferenceItem = New ReferenceItem
                                    '
                                    With refItem
                                        ' The block count is (xrec.Count - 1) / 10, matching
                                        ' SetXrdReference, which writes Count * 10 + 1 entries.
                                        ' For example, 2 references give 21 entries and (21 - 1) /
                                        ' 10 = 2 blocks. The / is floating division, rounded when
                                        ' stored into the Integer.
                                        .Handle = ent.ObjectId.Handle.Value
                                        ' Slots 0 and 1 are joined with a space and trimmed, so an
                                        ' empty slot 1 leaves just slot 0. SetXrdReference writes
                                        ' the joined text back into slot 0 and empties slot 1, so
                                        ' rereading gives the same value.
                                        .Tarif = (xrec.Item(Index * 10 + 0).ToString & " " & xrec.Item(Index * 10 + 1).ToString).Trim
                                        .NoArticle = xrec.Item(Index * 10 + 2).ToString
                                        .Désignation = xrec.Item(Index * 10 + 3).ToString
                                        ' Qte and NoPrincipal are assigned from the raw entries
                                        ' without ToString, relying on implicit conversion to the
                                        ' item's property types.
                                        .Qte = xrec.Item(Index * 10 + 4)
                                        .NoPrincipal = xrec.Item(Index * 10 + 5)
                                        .BaseName = xrec.Item(Index * 10 + 6).ToString
                                    End With
                                    '
                                    refColl.Add(refItem)
                                Next
                                '
                            End If
                            '
                        End If
                        '
                    End If
                    '
                End If
                '
                objTr.Commit()
                '
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                objTr.Abort()
            End Try
            '
        End Using
        '
        Return refColl
        '
    End Function

    ''' <summary>
    ''' Encodes a reference collection into SS_REF_XRECORD on the given object through
    ''' CsXrecord.SetXrecord. A Nothing or empty collection writes nothing, which is why
    ''' SetDataChanged calls ClearReferences in that case.
    ''' </summary>
    Public Shared Sub SetXrdReference(ByVal ObjectId As ObjectId, ByVal InsReference As ReferenceColl)
        '
        Try
            '
            If Not InsReference Is Nothing Then
                '
                If InsReference.Count > 0 Then
                    '
                    Dim ListInf As ArrayList = New ArrayList
                    '
                    Dim ind As Integer = 0
                    ' The range 0 To Count * 10 is inclusive, so the list holds Count * 10 + 1
                    ' empty strings. For 2 references that is 21 entries: slots 0 to 19 are filled
                    ' below and slot 20 stays empty, which GetCollReference subtracts when
                    ' counting blocks.
                    For ind = 0 To InsReference.Count * 10
                        ListInf.Add("")
                    Next
                    '
                    Dim idx As Integer = 0
                    ' idx advances by ten per reference, so each reference occupies slots idx to
                    ' idx + 9 in the layout GetCollReference reads.
                    For ind = 0 To InsReference.Count - 1
                        '
                        Dim refItem As ReferenceItem = InsReference.Item(ind)
                        '
                        ListInf(idx) = refItem.Tarif
                        ListInf(idx + 1) = String.Empty ' Lbl
                        ListInf(idx + 2) = refItem.NoArticle
                        ListInf(idx + 3) = refItem.Désignation
                        ListInf(idx + 4) = refItem.Qte
                        ' NoPrincipal is stored as an Integer entry.
                        ListInf(idx + 5) = CInt(refItem.NoPrincipal)
                        ListInf(idx + 6) = refItem.BaseName
                        ' Slots 7 to 9 are written empty and are not read back by
                        ' GetCollReference.
                        ListInf(idx + 7) = String.Empty
                        ListInf(idx + 8) = String.Empty
                        ListInf(idx + 9) = String.Empty
                        '
                        idx += 10
                        '
                    Next
                    '
                    'ajouté avec l'id du block associé
                    CsXrecord.SetXrecord("SS_REF_XRECORD", ObjectId, ListInf)
                    '
                End If
                '
            End If
            '
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The error is shown and swallowed, so SetDataChanged still counts the entity as
            ' updated.
            MessageBox.Show("Erreur lors de l'inscription des Réferences !." + vbCrLf + ex.Message, "SetXrdReference", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '
    End Sub

    ''' <summary>
    ''' Removes the object's SS_REF_XRECORD entry through CsXrecord.ClearXrecord; used when an
    ''' entity has no reference rows left.
    ''' </summary>
    Public Shared Sub ClearReferences(ByVal ObjectId As ObjectId)
        CsXrecord.ClearXrecord("SS_REF_XRECORD", ObjectId)
    End Sub

#End Region

End Class
