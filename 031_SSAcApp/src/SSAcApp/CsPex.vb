' Registers AutoCAD commands that tag polylines and splines as PEX tube objects carrying a
' diameter, lengths, a tariff and an article number, plus one command that finds and highlights
' objects already tagged. SSPEX16, SSPEX20 and SSPEX25 let the user draw a spline through a jig
' and pass it to the public CreatePex. The SSPEXSET commands take the pick-first or prompted
' selection and send each id through SetPex. SetPex either rewrites the diameter and catalogue
' fields of an object that already has both properties and information, or hands the entity to the
' private CreatePex overload to tag it from scratch. Both creation paths measure the curve, store
' the length with start, end and total lengths in a properties collection attached to the object,
' then build an information item from the stored values. The field Csp is replaced with a new
' instance on every call, so it only ever reflects the last object processed.
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.DatabaseServices.HostApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports SylaVo.CsAcAppUtils
Imports SSAcShared.CsAcFunctions
Imports SSAcShared.CsGetEntity
Imports SSAcShared.CsText

Namespace SSAcApp
Public Class CsPex
    ''' <summary>
    ''' Shared by every creation and update path; each one assigns a fresh instance before use, so
    ''' nothing carries over between calls.
    ''' </summary>
    Dim Csp As LorbeNia.CsSymProperties

    <CommandMethod("SSPEXSELECT")>
    Public Sub CmdPexSelect()
        ' Every command returns silently when the licence status is invalid, without writing any
        ' message.
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim IdsPex As ObjectIdCollection = New ObjectIdCollection()
        Dim IdObjs As ObjectIdCollection = New ObjectIdCollection()

        Dim objectstypes = LorbeNia.CsSymObjectsTypes.GetTypesObjects

        ' Gathers candidates by the DXF type names POLYLINE, LWPOLYLINE and SPLINE, narrowed
        ' further by the object type list read just above.
        IdObjs = GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", objectstypes, False, True)

        Dim ObjId As ObjectId

        For Each ObjId In IdObjs 'Balayage de la sélection

            ' Only objects whose stored type is SSTBPEX are kept, and each one is highlighted as
            ' it is found.
            If LorbeNia.CsXrecord.IsSpecOjectType(ObjId, "SSTBPEX") Then
                IdsPex.Add(ObjId)
                Highlight(ObjId, True)
            End If
        Next
        ' The count message covers only tagged objects, not every polyline or spline that was
        ' scanned.
        If IdsPex.Count > 0 Then 'Si des Pex trouvés:

            Ed.WriteMessage(vbCrLf & IdsPex.Count.ToString & " Pex trouvé(s) !.")

            For Each ObjId In IdsPex

            Next
        Else
            Ed.WriteMessage(vbCrLf & "Aucun Pex trouvé !.")
        End If
    End Sub

    ''' <summary>
    ''' The three drawing commands differ only in the diameter they pass; start length, end length
    ''' and UR all start at zero.
    ''' </summary>
    <CommandMethod("SSPEX16")>
    Public Sub CmdPex16()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        CreatePex(16.0, 0.0, 0.0, 0)
    End Sub

    <CommandMethod("SSPEX20")>
    Public Sub CmdPex20()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        CreatePex(20.0, 0.0, 0.0, 0)
    End Sub

    <CommandMethod("SSPEX25")>
    Public Sub CmdPex25()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        CreatePex(25.0, 0.0, 0.0, 0)
    End Sub

    ''' <summary>
    ''' Lets the user draw a spline, measures it and attaches the PEX properties and information to
    ''' it. Nothing is returned, and when the jig yields no spline nothing is stored, but OSMODE is
    ''' still restored.
    ''' </summary>
    Public Sub CreatePex(ByVal Diametre As Double, Longdepart As Double, LongFin As Double, UR As Integer)

        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase

        Dim FacScale = GetScaleFactor()
        ' The current object snap mode is saved here so that it can be put back at the end once
        ' the jig has run with a fixed mode.
        Dim pOsmode As Integer = GetSystemVariable("OSMODE")

        SetSystemVariable("OSMODE", 12)

        Dim Lg As Double
        Dim ObjId As ObjectId

        ' The jig creates the spline; a Nothing result skips all storage below.
        Dim Spline = LorbeNia.CsSpline.SetSplineJig()

        If Spline IsNot Nothing Then

            ' Drawing units are divided by 1000 times the scale factor and rounded to two
            ' decimals, e.g. a length of 12346 with FacScale 1 gives 12.35. With a scale factor of
            ' 0 the Double division yields infinity instead of throwing.
            Lg = Math.Round(LorbeNia.CsSpline.GetSplineLength(Spline) / (1000 * FacScale), 2)

            'Stockage uniquement de la longueur
            Dim Op = New CsObjProperties()
            Csp = New LorbeNia.CsSymProperties
            Dim Pc As LorbeNia.PropertiesColl
            ' The measured length goes in as the base property; the remaining values are then set
            ' by key on the returned collection.
            Dim Prp = Op.NewProperty(Lg, "SSOBJPROPERTIES")
            With Csp
                .ObjectType = "SSTBPEX"
                .TypeName = "TUBE PEX SSIGE"
                .CFC = "SS_S"
                Pc = .AddProperties(Prp)
                Pc.Key("LDEPART").Data = Longdepart
                Pc.Key("LFIN").Data = LongFin
                ' The total adds the start and end lengths to the measured length, e.g. 12.35 +
                ' 0.5 + 0.3 = 13.15; from the drawing commands both extras are 0, so the total
                ' equals the length.
                Pc.Key("LTOTALE").Data = Lg + LongFin + Longdepart
                Pc.Key("UR").Data = UR
                Pc.Key("DIEXT").Data = Diametre
                ObjId = Spline.ObjectId
                ' The keys have to be filled in before SetAt, because SetAt writes the whole
                ' collection against the spline's id in one step.
                .SetAt(ObjId, Pc)
            End With

            ' The information record is written only if the collection holds at least one entry.
            If Pc.Count > 0 Then
                'Stockage des informations
                Dim Inf As New MelviBex.InformationItem
                With Inf
                    ' The handle value is stored next to the id-based attachment so the record can
                    ' be matched to its object again.
                    .Handle = ObjId.Handle.Value
                    .AppName = "SELREVEL"
                    ' The version comes from a per-user registry value, with an empty string as
                    ' the default when it is missing.
                    .AppVersion = MelviBex.CsRegistreApp.GetRegUserApplication_Value("AppVersion", MelviBex.TypeRegValue.TString, String.Empty.ToString).ToString
                    .AppGroupe = ""
                    .AppModule = ""
                    .AppMacro = ""
                    .ObjectType = "SSTBPEX"
                    .BlockName = ""
                    .FileName = ""
                    .NbReference = 0
                    ' Tariff and article number are looked up by type name, and the article also
                    ' by the diameter as text, e.g. 16.0 becomes "16".
                    .Tarif = Op.GetObjectTarif("TUBE PEX SSIGE")
                    .NoArticle = Op.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                    .Désignation = "TUBE PEX SSIGE"
                    .Vue = MelviBex.TypeView.Plan
                    ' Quantity and total length are read from the same index of the collection, so
                    ' they always carry the same value.
                    .Qte = Pc.Item(103).Data
                    .NoTroncon = 0
                    .Longueur = 0.0
                    .PrpHdépart = Pc.Item(100).Data
                    .PrpHfin = Pc.Item(101).Data
                    .PrpLongueur = Pc.Item(102).Data
                    .PrpLtotal = Pc.Item(103).Data
                    .PrpDiamètre = Pc.Item(105).Data.ToString
                End With
                ' Attaches the completed information item to the same object id as the properties.
                LorbeNia.CsSymInformations.SetInformations(ObjId, Inf)
            End If

        End If

        SetSystemVariable("OSMODE", pOsmode)
    End Sub

    ''' <summary>
    ''' Tags an existing entity and returns 1 on success, or 0 when the entity is Nothing or when an
    ''' AutoCAD exception is raised before the counter is incremented. Polyline and Polyline2d take
    ''' their length from GetLwLength and Spline from GetSplineLength; any other type leaves Lg at 0
    ''' but is still tagged.
    ''' </summary>
    Private Function CreatePex(Entity As Autodesk.AutoCAD.DatabaseServices.Entity, ByVal Diametre As Double, Longdepart As Double, LongFin As Double, UR As Integer) As Integer

        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase

        Dim FacScale = GetScaleFactor()
        Dim Lg As Double
        Dim Qte As Integer

        Try
            If Entity IsNot Nothing Then
                If TypeOf Entity Is Polyline Or TypeOf Entity Is Polyline2d Then
                    Lg = Math.Round(LorbeNia.CsPolyline.GetLwLength(Entity.ObjectId) / (1000 * FacScale), 2)
                End If
                If TypeOf Entity Is Spline Then
                    Lg = Math.Round(LorbeNia.CsSpline.GetSplineLength(Entity.ObjectId) / (1000 * FacScale), 2)

                End If

                'Stockage uniquement de la longueur
                Dim Op = New CsObjProperties()
                Csp = New LorbeNia.CsSymProperties
                Dim Pc As LorbeNia.PropertiesColl
                Dim Prp = Op.NewProperty(Lg, "SSOBJPROPERTIES")
                Dim ObjId As ObjectId
                With Csp
                    .ObjectType = "SSTBPEX"
                    .TypeName = "TUBE PEX SSIGE"
                    .CFC = "SS_S"
                    Pc = .AddProperties(Prp)
                    Pc.Key("LDEPART").Data = Longdepart
                    Pc.Key("LFIN").Data = LongFin
                    ' As in the drawing path, the total is the measured length plus the start and
                    ' end lengths, so SetPex's zero arguments make it equal the measured length.
                    Pc.Key("LTOTALE").Data = Lg + LongFin + Longdepart
                    Pc.Key("UR").Data = UR
                    Pc.Key("DIEXT").Data = Diametre
                    ObjId = Entity.ObjectId
                    .SetAt(ObjId, Pc)
                End With

                ' With an empty collection the object is still counted, since the increment below
                ' does not depend on this test.
                If Pc.Count > 0 Then
                    'Stockage des informations
                    Dim Inf As New MelviBex.InformationItem
                    With Inf
                        .Handle = ObjId.Handle.Value
                        .AppName = "SELREVEL"
                        .AppVersion = MelviBex.CsRegistreApp.GetRegUserApplication_Value("AppVersion", MelviBex.TypeRegValue.TString, String.Empty.ToString).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBPEX"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0
                        .Tarif = Op.GetObjectTarif("TUBE PEX SSIGE")
                        .NoArticle = Op.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                        .Désignation = "TUBE PEX SSIGE"
                        .Vue = MelviBex.TypeView.Plan
                        .Qte = Pc.Item(103).Data
                        .NoTroncon = 0
                        .Longueur = 0.0
                        .PrpHdépart = Pc.Item(100).Data
                        .PrpHfin = Pc.Item(101).Data
                        .PrpLongueur = Pc.Item(102).Data
                        .PrpLtotal = Pc.Item(103).Data
                        .PrpDiamètre = Pc.Item(105).Data.ToString
                    End With
                    LorbeNia.CsSymInformations.SetInformations(ObjId, Inf)
                End If

                ' Reached only when nothing above threw; the caller adds the returned value to its
                ' count of new objects.
                Qte += 1
            End If


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; other exception types propagate to
            ' the caller.
            Ed.WriteMessage(vbCrLf & "*Erreur* CreatePex")
        End Try

        Return Qte
    End Function

    ''' <summary>
    ''' UsePickSet lets objects selected before the command runs be used as its input. The four
    ''' SSPEXSET commands differ only in the diameter they pass to SetPex.
    ''' </summary>
    <CommandMethod("SSPEXSET16", CommandFlags.UsePickSet)>
    Public Sub CmdPexSet16()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = WorkingDatabase.TransactionManager
        ' The outer transaction is started before the Try block and disposed by Using; SetPex
        ' opens its own nested transactions on the same manager.
        Dim myT As Transaction = Tm.StartTransaction
        Dim NewObjects As Integer = 0, UpdatedObjects As Integer = 0

        Try

            Using (myT)

                Dim Ss As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = Ed.SelectImplied()
                ' SelectImplied reports Error when there is no pick-first set, and only then is
                ' the user prompted. Otherwise the implied selection is cleared so the objects do
                ' not stay gripped.
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Error Then
                    Dim Pso As New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions
                    Pso.SingleOnly = False
                    Pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes ou des Splines : "
                    Ss = Ed.GetSelection(Pso)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                'Si la sélection a réussie
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                    'Récupération des Ids des entités sélectionnées
                    Dim Slist() As ObjectId = Ss.Value.GetObjectIds

                    'Balayage de tous les Ids
                    For Each ElId As ObjectId In Slist
                        ' The counters are passed ByRef, so each call adds to the totals reported
                        ' after the transaction.
                        SetPex(ElId, 16.0, NewObjects, UpdatedObjects)
                    Next

                End If

                ' The commit runs even when the selection was cancelled and nothing was processed.
                myT.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET16")
        End Try

        ' Summary lines appear only for non-zero counts, and they are printed even after the error
        ' message.
        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub

    ''' <summary>
    ''' Same flow as SSPEXSET16, with a diameter of 20.
    ''' </summary>
    <CommandMethod("SSPEXSET20", CommandFlags.UsePickSet)>
    Public Sub CmdPexSet20()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = WorkingDatabase.TransactionManager
        Dim myT As Transaction = Tm.StartTransaction
        Dim NewObjects As Integer = 0, UpdatedObjects As Integer = 0

        Try
            Using (myT)


                Dim Ss As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = Ed.SelectImplied()
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Error Then
                    Dim Pso As New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions
                    Pso.SingleOnly = False
                    Pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes ou des Splines : "
                    Ss = Ed.GetSelection(Pso)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                'Si la sélection a réussie
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                    'Récupération des Ids des entités sélectionnées
                    Dim Slist() As ObjectId = Ss.Value.GetObjectIds

                    'Balayage de tous les Ids
                    For Each ElId As ObjectId In Slist
                        SetPex(ElId, 20.0, NewObjects, UpdatedObjects)
                    Next

                End If

                myT.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET20")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub

    ''' <summary>
    ''' Same flow as SSPEXSET16, with a diameter of 25.
    ''' </summary>
    <CommandMethod("SSPEXSET25", CommandFlags.UsePickSet)>
    Public Sub CmdPexSet25()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = WorkingDatabase.TransactionManager
        Dim myT As Transaction = Tm.StartTransaction
        Dim NewObjects As Integer = 0, UpdatedObjects As Integer = 0

        Try
            Using (myT)


                Dim Ss As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = Ed.SelectImplied()
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Error Then
                    Dim Pso As New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions
                    Pso.SingleOnly = False
                    Pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes ou des Splines : "
                    Ss = Ed.GetSelection(Pso)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                'Si la sélection a réussie
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                    'Récupération des Ids des entités sélectionnées
                    Dim Slist() As ObjectId = Ss.Value.GetObjectIds

                    'Balayage de tous les Ids
                    For Each ElId As ObjectId In Slist
                        SetPex(ElId, 25.0, NewObjects, UpdatedObjects)
                    Next

                End If

                myT.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET25")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub

    ''' <summary>
    ''' Same flow as SSPEXSET16, with a diameter of 32; no drawing command exists for this size.
    ''' </summary>
    <CommandMethod("SSPEXSET32", CommandFlags.UsePickSet)>
    Public Sub CmdPexSet32()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.InValid Then Exit Sub
        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = WorkingDatabase.TransactionManager
        Dim myT As Transaction = Tm.StartTransaction
        Dim NewObjects As Integer = 0, UpdatedObjects As Integer = 0

        Try
            Using (myT)
                Dim Ss As Autodesk.AutoCAD.EditorInput.PromptSelectionResult = Ed.SelectImplied()
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.Error Then
                    Dim Pso As New Autodesk.AutoCAD.EditorInput.PromptSelectionOptions
                    Pso.SingleOnly = False
                    Pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes ou des Splines : "
                    Ss = Ed.GetSelection(Pso)
                Else
                    Ed.SetImpliedSelection(Nothing)
                End If

                'Si la sélection a réussie
                If Ss.Status = Autodesk.AutoCAD.EditorInput.PromptStatus.OK Then

                    'Récupération des Ids des entités sélectionnées
                    Dim Slist() As ObjectId = Ss.Value.GetObjectIds

                    'Balayage de tous les Ids
                    For Each ElId As ObjectId In Slist
                        SetPex(ElId, 32.0, NewObjects, UpdatedObjects)
                    Next

                End If

                myT.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET32")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub

    ''' <summary>
    ''' Updates one selected curve in place when it is already tagged, or tags it otherwise, and
    ''' bumps exactly one of the two ByRef counters on success.
    ''' </summary>
    Private Sub SetPex(ObjId As ObjectId, Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)

        Dim Ed As Autodesk.AutoCAD.EditorInput.Editor = DocumentManager.MdiActiveDocument.Editor
        Dim Tm As Autodesk.AutoCAD.DatabaseServices.TransactionManager = WorkingDatabase.TransactionManager
        Dim myT As Transaction = Tm.StartTransaction

        Try
            Using (myT)

                ' The entity is opened for write because the creation fallback attaches data to
                ' it; the False argument rejects erased objects.
                Dim TbP As Entity = myT.GetObject(ObjId, OpenMode.ForWrite, False)
                ' Entities of any other type are skipped silently, with neither counter changing,
                ' although the nested transaction is still committed.
                If TypeOf TbP Is Polyline Or TypeOf TbP Is Polyline2d Or TypeOf TbP Is Spline Then
                    Dim Pc As LorbeNia.PropertiesColl

                    Csp = New LorbeNia.CsSymProperties
                    'Récupérations des propriétés
                    Pc = Csp.GetAt(ObjId)

                    'Récupération des informations
                    Dim Inf As MelviBex.InformationItem = Csp.GetSymInfos(ObjId)

                    ' An update needs both existing properties and an information record; if
                    ' either one is missing the object is tagged from scratch instead.
                    If Pc.Count > 0 And Inf IsNot Nothing Then

                        'information sur les propriétés
                        With Csp
                            .ObjectType = "SSTBPEX"
                            .TypeName = "TUBE PEX SSIGE"
                            .CFC = "SS_S"
                            ' The type fields are also written into the collection itself, so the
                            ' stored entries match the Csp fields. Lengths and UR are left
                            ' untouched, so only the diameter and the catalogue data change.
                            Pc.Key("ObjectType").Data = "SSTBPEX"
                            Pc.Key("TypeName").Data = "TUBE PEX SSIGE"
                            Pc.Key("CFC").Data = "SS_S"
                            Pc.Key("DIEXT").Data = Diametre
                            .SetAt(ObjId, Pc)
                        End With

                        'information sur les informations
                        Dim Op As New CsObjProperties
                        With Inf
                            .ObjectType = "SSTBPEX"
                            .Tarif = Op.GetObjectTarif("TUBE PEX SSIGE")
                            ' The article number is looked up again for the new diameter, so
                            ' changing size also changes the article.
                            .NoArticle = Op.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                            .Désignation = "TUBE PEX SSIGE"
                        End With
                        Op.UpdateSymInformations(ObjId, Pc, Inf)

                        'Mets à jour l'étiquette
                        Op.MajEtiquette(ObjId, Pc, Csp.ObjectType)

                        UpdatedObjects += 1
                    Else
                        ' The fallback creates fresh properties with zero start and end lengths
                        ' and UR 0, and adds 1 or 0 depending on whether creation succeeded.
                        NewObjects += CreatePex(TbP, Diametre, 0.0, 0.0, 0)
                    End If
                End If

                ' Commits this object's changes on its own, inside the command's outer
                ' transaction.
                myT.Commit()

            End Using


        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' An AutoCAD exception here stops the work on this object only; the command loop goes
            ' on to the next id.
            Ed.WriteMessage(vbCrLf & "*Erreur* SetPex")
        End Try
    End Sub

End Class
End Namespace
