' Registers AutoCAD commands that tag selected lightweight polylines as stainless tubes of a fixed
' outer diameter, plus one command that finds and highlights tubes already tagged. Each SSINOXnn
' command passes its diameter, from 15 to 54, to SetInox. SetInox updates an object that already
' has both properties and information, and otherwise hands it to CreateInox, which builds them
' from the polyline length. Each command opens an outer transaction and SetInox opens a nested one
' per object, so nothing is saved until the command commits; CreateInox opens none and relies on
' its callers. The new and updated counts travel back through ByRef counters and are printed after
' the transaction ends.
Option Compare Text

Imports System.Collections
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports LorbeNia
Imports SylaVo.CsAcAppUtils
Imports MelviBex
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application

Namespace SSAcApp
Public Class CsInox

    ''' <summary>
    ''' Because the command methods are instance members, AutoCAD creates one instance of this class
    ''' per document. SetInox and CreateInox each overwrite this field with a new CsSymProperties
    ''' before using it, so no state is carried from one object to the next.
    ''' </summary>
    Private Csp As CsSymProperties
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOXSELECT")> _
    Public Sub CmdInoxSelect()
        ' Exits silently when there is no licence; every other licence status lets the command
        ' run.
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub
        Dim objId As ObjectId
        Dim allInox As New ObjectIdCollection
        Dim TubesSelected As New ObjectIdCollection
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim TypesObject As ArrayList = CsSymObjectsTypes.GetTypesObjects()

        ' Gathers the drawing's polylines, lightweight polylines and splines, narrowed by the type
        ' list just loaded; the boolean flags are passed through as they are.
        TubesSelected = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", TypesObject, False, True)
        For Each obj In TubesSelected
            objId = CType(obj, ObjectId)
            ' Keeps only entities whose stored object type is SSTBINOX, the same type string that
            ' CreateInox and SetInox write, and highlights each of them in the editor.
            If CsXrecord.IsSpecOjectType(objId, "SSTBINOX") Then
                allInox.Add(objId)
                CsGetEntity.Highlight(objId, True)
            End If
        Next
        ' Prints either the number of tubes found or a message saying none exist; nothing in the
        ' drawing is modified.
        If allInox.Count > 0 Then
            Ed.WriteMessage(vbCrLf + allInox.Count.ToString + " Tube(s) Inox trouvé(s) !.")
            For Each obj In allInox
                objId = CType(obj, ObjectId)
            Next
        Else
            Ed.WriteMessage(vbCrLf + "Aucun Tube Inox trouvé !.")
        End If
    End Sub

    ''' <summary>
    ''' UsePickSet lets SelectImplied below see objects that were already selected before the
    ''' command started.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX15", CommandFlags.UsePickSet)> _
   Public Sub CmdInox15()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub
        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction: the per-object transactions in SetInox nest inside it, so if an
        ' exception skips the Commit below, disposing this one discards their changes too.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        ' These counters are passed ByRef to SetInox for every object. They are printed after the
        ' Try block, so they are reported even when the Catch has run.
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied()

                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    ' The selection is not filtered by type, even though the prompt asks for
                    ' polylines; SetInox ignores anything that is not a lightweight polyline.
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    ' Clears the pickfirst set once it has been consumed, so the objects are no
                    ' longer shown as selected.
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then

                    ' SetInox catches AutoCAD exceptions for each object itself, so one failing
                    ' object does not stop the rest of the selection.
                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        SetInox(ObjId, 15, Newobjects, UpdatedObjects)
                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; any other exception propagates out
            ' of the command.
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX15")
        End Try
        ' A summary line is written only for a non-zero count, so an empty or cancelled selection
        ' prints nothing.
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 18 passed to SetInox.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX18", CommandFlags.UsePickSet)> _
  Public Sub CmdInox18()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub
        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction that holds every nested SetInox change until the Commit near the end.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' Diameter 18 is written to DIEXT and is also used as text for the article
                        ' lookup.
                        SetInox(ObjId, 18, Newobjects, UpdatedObjects)
                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX18")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 22.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX22", CommandFlags.UsePickSet)> _
    Public Sub CmdInox22()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub
        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Nothing is saved unless this transaction commits after all the objects have been
        ' processed.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' With 22 here, an existing tube's DIEXT becomes 22 and its article number
                        ' is looked up with the text "22".
                        SetInox(ObjId, 22, Newobjects, UpdatedObjects)

                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX22")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 28.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX28", CommandFlags.UsePickSet)> _
  Public Sub CmdInox28()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub

        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction; an exception before its Commit discards every object handled in this
        ' run.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then

                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' Each selected object is either updated in place or created as a new tube
                        ' with diameter 28.
                        SetInox(ObjId, 28, Newobjects, UpdatedObjects)

                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX28")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 35.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX35", CommandFlags.UsePickSet)> _
  Public Sub CmdInox35()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub

        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction owned by this command; SetInox only nests inside it.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then

                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' Diameter 35 is applied to every object in the selection.
                        SetInox(ObjId, 35, Newobjects, UpdatedObjects)

                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX35")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 42.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX42", CommandFlags.UsePickSet)> _
  Public Sub CmdInox42()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub

        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction that wraps all the per-object transactions of this run.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then

                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' Diameter 42 is applied to every object in the selection.
                        SetInox(ObjId, 42, Newobjects, UpdatedObjects)

                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX42")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSINOX15, with outer diameter 54, the largest size these commands offer.
    ''' </summary>
    <Autodesk.AutoCAD.Runtime.CommandMethod("SSINOX54", CommandFlags.UsePickSet)> _
  Public Sub CmdInox54()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.NoLicence Then Exit Sub

        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction; the counters below are printed whether or not it commits.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Dim Newobjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using tr
                'Requests for objects to be selected in the drawing area
                Dim acSSPrompt As PromptSelectionResult = Ed.SelectImplied
                ' If there is no pickfirst selection, we ask for one
                If acSSPrompt.Status = PromptStatus.Error Then
                    Dim PromptSelectionOp As New PromptSelectionOptions With {.SingleOnly = False, .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "}
                    acSSPrompt = Ed.GetSelection(PromptSelectionOp)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                ' If prompt status is OK, objects were selected
                If acSSPrompt.Status = PromptStatus.OK Then

                    For Each ObjId As ObjectId In acSSPrompt.Value.GetObjectIds
                        ' Diameter 54 is applied to every object in the selection.
                        SetInox(ObjId, 54, Newobjects, UpdatedObjects)

                    Next
                End If

                ' Commit the transaction
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSINOX54")
        End Try
        If Newobjects > 0 Then
            Ed.WriteMessage(vbCrLf + Newobjects.ToString + " Tube Inox créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + " Tube Inox modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Attaches a new tube property set and an information record to a polyline, using the start
    ''' length, end length and UR supplied by the caller. Returns 1 once the properties are stored,
    ''' and 0 if Poly is Nothing or an AutoCAD exception is thrown before the count. It must run
    ''' inside the caller's open transaction because it opens none of its own.
    ''' </summary>
    Private Function CreateInox(ByVal Poly As Polyline, ByVal Diametre As Double, ByVal Longdepart As Double, ByVal LongFin As Double, ByVal UR As Integer) As Integer
        ' Get the current document and database
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor
        Dim NewObj As Integer

        Try
            ' Exit Try jumps past End Try, so a missing polyline returns 0 with no message.
            If Poly Is Nothing Then Exit Try
            'Longueur totale linéaire
            Dim ltot As Double = Math.Round(CsPolyline.GetLwLength(Poly) / (1000 * ScaleFactor), 2)
            Dim PriceCtgCsv As New CsObjProperties

            Csp = New CsSymProperties
            ' Starts a property collection from the computed length and the name SSOBJPROPERTIES;
            ' the keyed entries below are filled into the collection returned by AddProperties.
            Dim dicobjProperties As PropertiesColl = PriceCtgCsv.NewProperty(ltot, "SSOBJPROPERTIES")
            With Csp
                .ObjectType = "SSTBINOX"
                .TypeName = "TUBE INOX SSIGE"
                .CFC = "SS_S"
                Dim objProperties As PropertiesColl = .AddProperties(dicobjProperties)
                With objProperties
                    .Key("LDEPART").Data = Longdepart
                    .Key("LFIN").Data = LongFin
                    ' Total is the measured length plus both extra lengths. From SetInox both
                    ' extras are 0, so a 3.5 polyline gives 3.5; with a start of 0.3 and an end of
                    ' 0.2 it would give 4.0.
                    .Key("LTOTALE").Data = ltot + LongFin + Longdepart
                    .Key("UR").Data = UR
                    .Key("DIEXT").Data = Diametre
                    'ajout de la poly relatier dans les MAJ des propriétés
                    Dim acObjId As ObjectId = Poly.ObjectId
                    ' Stores the properties against the polyline's ObjectId, which is the same key
                    ' SetInox reads with GetAt. A later SSINOXnn run on this polyline therefore
                    ' takes the update branch, as long as the information below was also written.
                    Csp.SetAt(acObjId, objProperties)
                    ' The information record is written only when the collection has entries; the
                    ' new-object count below is incremented either way.
                    If objProperties.Count > 0 Then
                        Dim SymBasicInfos As New InformationItem
                        With SymBasicInfos
                            .Handle = acObjId.Handle.Value
                            .AppName = "SELREVEL"
                            ' The application version is read from the registry as text, with an
                            ' empty default when the value is missing.
                            .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.Text, String.Empty.ToString).ToString
                            .AppGroupe = ""
                            .AppModule = ""
                            .AppMacro = ""
                            .ObjectType = "SSTBINOX"
                            .BlockName = ""
                            .FileName = ""
                            .NbReference = 0
                            ' The price is looked up by type name, and the article number by type
                            ' name plus the diameter text, for example 22 gives "22".
                            .Tarif = PriceCtgCsv.GetObjectTarif("TUBE INOX SSIGE")
                            .NoArticle = PriceCtgCsv.GetNoArticle("TUBE INOX SSIGE", Diametre.ToString())
                            .Désignation = "TUBE INOX SSIGE"
                            .Vue = TypeView.Both
                            ' Numbered items 100 to 105 are read by number after the keyed writes
                            ' above; Qte and PrpLtotal both come from item 103.
                            .Qte = CDbl(objProperties.Item(103).Data)
                            .NoTroncon = 0
                            .Longueur = 0
                            .PrpHdépart = CDbl(objProperties.Item(100).Data)
                            .PrpHfin = CDbl(objProperties.Item(101).Data)
                            .PrpLongueur = CDbl(objProperties.Item(102).Data)
                            .PrpLtotal = CDbl(objProperties.Item(103).Data)
                            .PrpDiamètre = objProperties.Item(105).Data.ToString
                        End With
                        ' Saves the record against the polyline; SetInox reads it back through
                        ' GetSymInfos to decide whether an object already exists.
                        CsSymInformations.SetInformations(acObjId, SymBasicInfos)
                    End If
                    NewObj += 1
                End With
            End With

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception the function returns the count reached so far, which is 0
            ' unless the increment had already run.
            Ed.WriteMessage(vbCrLf + "*Erreur* CreateInox")
        End Try
        Return NewObj
    End Function

    ''' <summary>
    ''' Processes one selected object for the given diameter. If the object already has both a
    ''' property collection and an information record, it retypes the object as a stainless tube,
    ''' sets the new diameter, refreshes the price and article number, and increments
    ''' UpdatedObjects. Any other lightweight polyline goes through CreateInox, and the result is
    ''' added to NewObjects.
    ''' </summary>
    Private Sub SetInox(ByVal ObjId As ObjectId, ByVal Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)
        ' Get the current editor and start a transaction
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' Nested transaction on the working database; its Commit only becomes permanent when the
        ' calling command's outer transaction commits.
        Dim tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()
        Try
            Using tr
                ' Opening for write means an entity on a locked layer throws here, and the Catch
                ' below reports it. Only Polyline, the lightweight polyline class, goes further,
                ' so splines and 2D or 3D polylines are skipped without being counted.
                Dim lwline As Entity = CType(tr.GetObject(ObjId, OpenMode.ForWrite, False), Entity)
                If TypeOf lwline Is Polyline Then
                    Dim Poly As Polyline = CType(tr.GetObject(ObjId, OpenMode.ForRead, False), Polyline)
                    Csp = New CsSymProperties
                    ' Reads any properties and information already stored for this object; the
                    ' update branch needs both of them.
                    Dim dicObjProperties As PropertiesColl = Csp.GetAt(ObjId)

                    Dim addinfos As InformationItem = Csp.GetSymInfos(ObjId)
                    If (dicObjProperties.Count > 0) And Not addinfos Is Nothing Then
                        With Csp
                            .ObjectType = "SSTBINOX"
                            .TypeName = "TUBE INOX SSIGE"
                            .CFC = "SS_S"

                            ' The type fields are rewritten so an object previously tagged as
                            ' another type becomes a stainless tube. Only the diameter is changed
                            ' below; the stored lengths are kept.
                            dicObjProperties.Key("ObjectType").Data = "SSTBINOX"
                            dicObjProperties.Key("TypeName").Data = "TUBE INOX SSIGE"
                            dicObjProperties.Key("CFC").Data = "SS_S"

                            dicObjProperties.Key("DIEXT").Data = Diametre

                            For Each Item As PropertiesItem In dicObjProperties
                                Select Case Item.Label
                                    Case "RESERVED"

                                End Select
                            Next
                            ' Properties are saved first; UpdateSymInformations and MajEtiquette
                            ' then receive the same collection and the refreshed record.
                            Csp.SetAt(ObjId, dicObjProperties)
                            Dim PriceCtgCsv As New CsObjProperties
                            addinfos.ObjectType = "SSTBINOX"
                            ' Price and article number are recomputed because the diameter may
                            ' have changed, for example from "18" to "22".
                            addinfos.Tarif = PriceCtgCsv.GetObjectTarif("TUBE INOX SSIGE")
                            addinfos.NoArticle = PriceCtgCsv.GetNoArticle("TUBE INOX SSIGE", Diametre.ToString())
                            addinfos.Désignation = "TUBE INOX SSIGE"
                            PriceCtgCsv.UpdateSymInformations(ObjId, dicObjProperties, addinfos)
                            PriceCtgCsv.MajEtiquette(ObjId, dicObjProperties, .ObjectType)
                        End With
                        UpdatedObjects += 1
                    Else
                        ' New tube with zero start and end lengths and UR 0, so its LTOTALE equals
                        ' the measured polyline length; adds 1, or 0 if CreateInox failed.
                        NewObjects += CreateInox(Poly, Diametre, 0, 0, 0)
                    End If
                End If
                ' Commits even when the entity was not a polyline; in that case nothing was
                ' changed and no counter moved.
                tr.Commit()
            End Using

        Catch Ex As Autodesk.AutoCAD.Runtime.Exception
            ' Any AutoCAD exception for this object is reported here and the caller moves on to
            ' the next object; a counter changes only if its increment ran before the failure.
            Ed.WriteMessage(vbCrLf + "*Erreur* CreatePe")
        End Try
    End Sub

End Class
End Namespace
