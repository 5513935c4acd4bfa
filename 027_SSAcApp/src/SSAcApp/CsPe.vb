' Adds AutoCAD commands that find polylines tagged as "SSTBEUPE" pipe symbols and that tag or
' re-tag selected polylines with a fixed outside diameter. SSPESELECT only scans the drawing and
' highlights polylines already carrying that type, while each SSPEnn command gathers a selection
' and passes every id, together with its diameter, to SetPe. SetPe updates the stored property set
' and information record when both exist, and otherwise falls back to CreatePe, which builds them
' from the polyline's length. The new and updated counts travel ByRef through SetPe back to the
' command, which prints them after its transaction ends. Option Compare Text makes the string
' comparisons here, such as the "RESERVED" label test, case-insensitive.
Option Compare Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia
Imports MelviBex
Imports CsAcFunctions = LorbeNia.CsAcFunctions

Imports SylaVo.CsAcAppUtils


Namespace SSAcApp
Public Class CsPe

    ''' <summary>
    ''' Shared by SetPe and CreatePe, and each call replaces it with a fresh instance, so no state
    ''' carries over between objects; when SetPe falls back to CreatePe, the instance SetPe made is
    ''' overwritten, and SetPe no longer uses it afterwards.
    ''' </summary>
    Dim Csp As CsSymProperties

    ''' <summary>
    ''' Read-only command: nothing is written to the drawing, and matching objects are only
    ''' highlighted, so the highlight remains visible after the command ends.
    ''' </summary>
    <CommandMethod("SSPESELECT")> _
    Public Sub CmdPeSelect()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim oIds As New ObjectIdCollection
        Dim oIdsPe As New ObjectIdCollection

        'filtrage
        Dim CollObjectNames As ArrayList = CsSymObjectsTypes.GetTypesObjects

        ' The ids come back already filtered by the entity type names in the first string and by
        ' the list of symbol object types; the empty collection created just above is replaced by
        ' this result.
        oIdsPe = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", CollObjectNames, False, True)

        For Each oId As ObjectId In oIdsPe

            ' Of the filtered ids, only those whose stored object type is "SSTBEUPE" are counted
            ' and highlighted, and all others are left as they are.
            If CsXrecord.IsSpecOjectType(oId, "SSTBEUPE") Then
                oIds.Add(oId)
                CsGetEntity.Highlight(oId, True)
            End If

        Next


        'controle si trouvé
        If oIds.Count > 0 Then
            ' Reports the count, for example "3 Pe trouvé(s) !." when three tagged polylines were
            ' found.
            ed.WriteMessage(vbCrLf & oIds.Count.ToString & " Pe trouvé(s) !.")
        Else
            ed.WriteMessage(vbCrLf & "Aucun Pe trouvé !.")
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Tags the selection as 56 mm pipe; UsePickSet lets SelectImplied see objects the user picked
    ''' before starting the command. The other SSPEnn commands repeat this exact flow with only the
    ''' diameter changed.
    ''' </summary>
    <CommandMethod("SSPE56", CommandFlags.UsePickSet)> _
   Public Sub CmdPe56()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' This outer transaction wraps every per-object transaction that SetPe opens, so the
        ' nested changes are kept only when it commits; leaving the Using block without Commit
        ' aborts it.
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        ' Both counters are passed ByRef to SetPe, so they accumulate across the whole selection.
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                ' SelectImplied reports Error when no pickfirst set exists, and only then is the
                ' user prompted; a pickfirst set is used as it is.
                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ' The array variable is never assigned, so the editor receives Nothing as the
                    ' new implied selection; selRes still holds the ids read before this call.
                    ed.SetImpliedSelection(oID)

                End If
                ' A cancelled or empty prompt skips the loop, the transaction commits with no
                ' changes, and both counters stay 0, so no summary is printed.
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        ' Each object is handled in its own nested transaction inside SetPe, so an
                        ' AutoCAD error on one object is reported there and the loop moves on to
                        ' the next id.
                        SetPe(oID, 56, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught; the summary below still prints the
            ' counts reached before the failure.
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE56")
        End Try
        ' The messages are printed only for non-zero counts, so a run that changes nothing prints
        ' only the prompts.
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSPE56, passing 63 as the diameter to SetPe.
    ''' </summary>
    <CommandMethod("SSPE63", CommandFlags.UsePickSet)> _
 Public Sub CmdPe63()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        ' 63 becomes DIEXT and is also the diameter used to look up the article
                        ' number.
                        SetPe(oID, 63, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE63")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub
    ''' <summary>
    ''' Same flow as SSPE56, passing 75 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE75", CommandFlags.UsePickSet)> _
Public Sub CmdPe75()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 75, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE75")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub


    ''' <summary>
    ''' Same flow as SSPE56, passing 90 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE90", CommandFlags.UsePickSet)> _
Public Sub CmdPe90()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 90, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE90")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSPE56, passing 110 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE110", CommandFlags.UsePickSet)> _
Public Sub CmdPe110()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 110, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE110")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSPE56, passing 125 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE125", CommandFlags.UsePickSet)> _
Public Sub CmdPe125()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 125, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE125")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub
    ''' <summary>
    ''' Same flow as SSPE56, passing 160 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE160", CommandFlags.UsePickSet)> _
Public Sub CmdPe160()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 160, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE160")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SSPE56, passing 200 as the diameter.
    ''' </summary>
    <CommandMethod("SSPE200", CommandFlags.UsePickSet)> _
Public Sub CmdPe200()

        'Controle
        If Not AcLicence.IsValidLicence() Then Exit Sub

        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        'init var
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using trans
                'Selection des objets
                Dim selRes As PromptSelectionResult = ed.SelectImplied

                If selRes.Status = PromptStatus.Error Then
                    Dim selOpt As New PromptSelectionOptions
                    selOpt.SingleOnly = False
                    selOpt.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    selRes = ed.GetSelection(selOpt)
                Else
                    Dim oID As ObjectId()
                    ed.SetImpliedSelection(oID)

                End If
                If selRes.Status = PromptStatus.OK Then
                    Dim oIDs() As ObjectId = selRes.Value.GetObjectIds()

                    For Each oID As ObjectId In oIDs

                        SetPe(oID, 200, NewObjects, UpdatedObjects)

                    Next

                End If
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ed.WriteMessage(vbCrLf & "*Erreur* SSPE200")
        End Try
        If NewObjects > 0 Then
            ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Creation des etiquettes
    ''' </summary>
    Private Function CreatePe(ByVal Poly As Polyline, ByVal Diametre As Double, ByVal Longdepart As Double, _
                                        ByVal LongFin As Double, ByVal UR As Integer) As Integer
        ' Returns 1 when a polyline was given and processing reached the final increment, and 0
        ' for Nothing or on a caught runtime error, because the function name starts at 0.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        ' The scale factor feeds the length conversion below, so a different drawing scale changes
        ' the stored length.
        Dim ScaleFactor As Double = CsAcFunctions.GetScaleFactor

        Try
            If Not Poly Is Nothing Then

                'calcul de la longueur de la poly
                Dim LongPoly As Double = CsPolyline.GetLwLength(Poly)
                ' Converts the polyline length by dividing by 1000 times the scale factor and
                ' rounding to two decimals; a length of 12346 at scale 1 gives 12.346 and is
                ' stored as 12.35, and at scale 2 a length of 24692 gives the same 12.35.
                Dim LongeurPoly As Double = System.Math.Round(LongPoly / (1000 * ScaleFactor), 2)

                '----'recuperation des proprietes de l'objet autocad (dwg)
                Dim CollObjProp As CsObjProperties = New CsObjProperties
                ' Filled with the default property collection built from the rounded length; the
                ' new symbol set is derived from it.
                Dim CollObjProperties As PropertiesColl

                'recuperation des proprietes du symbole sauvegardé dans le dwg
                Csp = New CsSymProperties

                'recuperation des proprietes par defaut (dictionary)
                CollObjProperties = CollObjProp.NewProperty(LongeurPoly, "SSOBJPROPERTIES")

                '----------------------------------------------------------'
                'alimentation des proprietes et affectation res symbole
                Dim ObjId As ObjectId
                Dim pe As PropertiesColl

                ' The type, type name and CFC are set on Csp before AddProperties is called, and
                ' the collection AddProperties returns is the one edited and saved afterwards.
                With Csp
                    .ObjectType = "SSTBEUPE"
                    .TypeName = "TUBE EU PE"
                    .CFC = "SS_S"
                    pe = .AddProperties(CollObjProperties)
                End With
                'Alimentarion des propritetes du symbole
                pe.Key("LDEPART").Data = Longdepart
                pe.Key("LFIN").Data = LongFin
                ' The total is the rounded length plus both end lengths; SetPe always passes 0 for
                ' both ends, so there LTOTALE equals the rounded polyline length, for example
                ' 12.35.
                pe.Key("LTOTALE").Data = LongeurPoly + LongFin + Longdepart
                pe.Key("UR").Data = UR
                pe.Key("DIEXT").Data = Diametre

                ObjId = Poly.ObjectId
                '-------------------------------------------------------------

                'sauvegarde dans le dwg
                Csp.SetAt(ObjId, pe)
                '******************************************************

                'recuperation des proprietes de l'objet Cadre
                If pe.Count > 0 Then

                    ' A polyline in that state fails SetPe's test, which requires both records, so
                    ' running a command again on it recreates the symbol rather than updating it.
                    Dim CollObjInfos As New InformationItem

                    With CollObjInfos

                        'Memorisation de la table des informations de l'objet
                        .Handle = ObjId.Handle.Value
                        .AppName = "SELREVEL"
                        ' The version is read from the registry, with an empty string as the
                        ' default when the value is missing.
                        .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.String, String.Empty.ToString).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBEUPE"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0
                        .Tarif = CollObjProp.GetObjectTarif("TUBE EU PE")
                        ' The article number depends on the diameter's text form, for example
                        ' "110" for the SSPE110 command.
                        .NoArticle = CollObjProp.GetNoArticle("TUBE EU PE", Diametre.ToString)
                        .Désignation = "TUBE EU PE"
                        .Vue = 3
                        ' Qte and PrpLtotal are both read from item 103, so they always hold the
                        ' same value.
                        .Qte = pe.Item(103).Data
                        .NoTroncon = 0
                        .Longueur = 0
                        .PrpHdépart = pe.Item(100).Data   'H DEPART
                        .PrpHfin = pe.Item(101).Data   'H FIN
                        .PrpLongueur = pe.Item(102).Data   'LONG
                        .PrpLtotal = pe.Item(103).Data
                        .PrpDiamètre = pe.Item(105).Data.ToString   'Diametre

                    End With

                    'sauvegarde des infos supplementaires: Table des infos (Xrecord)
                    CsSymInformations.SetInformations(ObjId, CollObjInfos)
                    '***************************************************************'

                End If

                ' Reached only when every step above succeeded, so the caller's new-object count
                ' rises by exactly one.
                CreatePe = CreatePe + 1

            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Any runtime error before the increment leaves the return value at 0, so the object
            ' is not counted as new.
            ed.WriteMessage(vbCrLf & "*Erreur* CreatePe")
        End Try
    End Function

    ''' <summary>
    ''' Modif des etiquettes
    ''' </summary>
    Private Sub SetPe(ByVal ObjId As ObjectId, ByVal Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)

        ' Each call opens its own transaction nested in the command's, so work on one object is
        ' committed or abandoned separately from the others.
        Dim ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim db As Database = HostApplicationServices.WorkingDatabase
        Dim trans As Transaction = db.TransactionManager.StartTransaction()

        ' Declared but not used by the code that follows.
        Dim LongeurPoly As Double = 0

        Try
            Using trans
                ' Any selected object may arrive here; only the Polyline class passes the test
                ' below, and other entities are skipped without a message while the transaction
                ' still commits.
                Dim Objet As DBObject = trans.GetObject(ObjId, OpenMode.ForWrite, False)
                If TypeOf Objet Is Polyline Then

                    'caste de l'objet cadre
                    Dim Poly As Polyline = trans.GetObject(ObjId, OpenMode.ForRead, False)

                    '----'recuperation des proprietes de l'objet poly (dwg)
                    Dim CollObjProp As CsObjProperties

                    'recuperation des proprietes du symbole sauvegardé dans le dwg
                    Csp = New CsSymProperties

                    'recuperation des proprietes du symbole sauvegardé dans le dwg
                    Dim pe As PropertiesColl = Csp.GetAt(ObjId)
                    ' Updating needs both the saved property collection and the information
                    ' record; the information record is looked up through the same id.
                    Dim Info As InformationItem = Csp.GetSymInfos(ObjId)

                    ' And evaluates both operands, so pe.Count is read even when Info is Nothing;
                    ' a missing property set or a missing information record sends the object to
                    ' CreatePe instead.
                    If pe.Count > 0 And Not Info Is Nothing Then

                        'alimentation des proprietes
                        With Csp
                            .ObjectType = "SSTBEUPE"
                            .TypeName = "TUBE EU PE"
                            .CFC = "SS_S"
                            pe.Key("ObjectType").Data = "SSTBEUPE"
                            pe.Key("TypeName").Data = "TUBE EU PE"
                            pe.Key("CFC").Data = "SS_S"
                            ' Only the type fields and DIEXT are rewritten; the stored lengths and
                            ' UR keep their earlier values.
                            pe.Key("DIEXT").Data = Diametre
                            ' Writes each property to the debug output, which appears only in
                            ' debug builds; items labelled "RESERVED" are skipped regardless of
                            ' case.
                            For Each itm As PropertiesItem In pe
                                If itm.Label <> "RESERVED" Then
                                    Debug.WriteLine("Label : " & itm.Label & " --> Data : " & itm.Data.ToString)

                                End If
                            Next

                        End With

                        'sauvegarde dans le dwg
                        Csp.SetAt(ObjId, pe)
                        '******************************************************

                        'Modif des proprietes de l'objet table
                        CollObjProp = New CsObjProperties
                        'donne acces aux methodes standarts de svg, modif ou recup des infos de l'objet symbole
                        With Info
                            .ObjectType = "SSTBEUPE"
                            ' The tariff and article number are looked up again so they match the
                            ' new diameter; a polyline changed from 56 to 110 gets the 110 article
                            ' number.
                            .Tarif = CollObjProp.GetObjectTarif("TUBE EU PE")
                            .NoArticle = CollObjProp.GetNoArticle("TUBE EU PE", Diametre.ToString)
                            .Désignation = "TUBE EU PE"
                        End With

                        '------------MaJ des données alphanumériques (table)-----------------------------------------'
                        'identification de la sous-entité puis modification
                        CollObjProp.UpdateSymInformations(ObjId, pe, Info)

                        'MaJ etiquette
                        CollObjProp.MajEtiquette(ObjId, pe, Csp.ObjectType)

                        ' Counted as updated before the commit below, so an error at commit time
                        ' is reported and the count is still raised.
                        UpdatedObjects = UpdatedObjects + 1

                    Else
                        'Non passible de modif
                        NewObjects = NewObjects + (CreatePe(Poly, Diametre, 0, 0, 0))

                    End If

                End If
                ' Commits the nested transaction; the outer command transaction must still commit
                ' for these changes to remain.
                trans.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The error is handled here, so the command's loop goes on with the next selected
            ' object.
            ed.WriteMessage(vbCrLf & "*Erreur* CreatePe")
        End Try
    End Sub

End Class
End Namespace
