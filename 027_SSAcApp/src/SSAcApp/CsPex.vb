Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry

Imports LorbeNia
Imports SSAcShared.CsSymObjectsTypes
Imports SSAcShared.CsSpline
Imports SSAcShared.CsGetEntity
Imports SSAcShared.CsPolyline
Imports SSAcShared.CsXrecord
Imports SSAcShared.CsAcFunctions
Imports SSAcShared.CsSymInformations

Imports MelviBex
Imports MelviBex.CsRegistreApp
Imports MelviBex.TypeRegValue

Imports SylaVo.CsAcAppUtils

Namespace SSAcApp
''' <summary>
''' Commands that draw PEX pipes, convert selected polylines or splines into PEX pipes, and update
''' existing ones. Each pipe carries a property collection and an information record, both attached
''' through the same ObjectId.
''' </summary>
Public Class CsPex

    ''' <summary>
    ''' Shared by every method of the class and replaced by a new CsSymProperties at each create or
    ''' update. The instance made in SetPex is replaced when SetPex falls through to CreatePex.
    ''' </summary>
    Dim Csp As CsSymProperties

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPexSelect
    ' DATE       : 23/03/2018
    ' DESCRIPTION: Saisi des tuyaux Pex
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEXSELECT")> Public Sub CmdPexSelect()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim ListPex As New ObjectIdCollection
        Dim ss As New ObjectIdCollection
        Dim ArrayType As ArrayList = GetTypesObjects()

        ' Ne sélectionne que les Polylignes, les Polylignes 2d et les Splines
        ss = GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", ArrayType, False, True)

        ' Parcours la collection pour remplir la collection ListPex.
        For Each objId As ObjectId In ss
            ' Among the polylines and splines found, only entities tagged with the SSTBPEX object
            ' type are kept and highlighted.
            If IsSpecOjectType(objId, "SSTBPEX") Then
                ListPex.Add(objId)
                Highlight(objId, True)
            End If
        Next

        ' With no match, only the message is written and nothing stays highlighted.
        If ListPex.Count > 0 Then
            Ed.WriteMessage(vbCrLf & ListPex.Count.ToString & " Pex trouvé(s) !.")

            For Each objId As ObjectId In ListPex
            Next
        Else
            Ed.WriteMessage(vbCrLf & "Aucun Pex trouvé !.")
        End If

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPex16
    ' DATE       : 23/03/2018
    ' DESCRIPTION: Saisi des tuyaux Pex
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEX16")> Public Sub CmdPex16()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        ' Start and end lengths and UR are 0, so LTOTALE equals the measured length. CreatePex
        ' checks the licence again itself.
        CreatePex(16, 0, 0, 0)

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPex20
    ' DATE       : 23/03/2018
    ' DESCRIPTION: Saisi des tuyaux Pex
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEX20")> Public Sub CmdPex20()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        CreatePex(20, 0, 0, 0)

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPex25
    ' DATE       : 23/03/2018
    ' DESCRIPTION: Saisi des tuyaux Pex
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEX25")> Public Sub CmdPex25()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        CreatePex(25, 0, 0, 0)

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CreatePex
    ' DATE       : 23/03/2018
    ' DESCRIPTION: Saisi des tuyaux Pex
    ' ***************************************************************************************************************** '
    Public Sub CreatePex(ByVal Diametre As Double, ByVal Longdepart As Double, ByVal LongFin As Double, ByVal UR As Integer)

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        ' Pour controler l'execution de la commande.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        Dim ScaleFactor As Double = GetScaleFactor()

        ' Lecture de la variable système OSMODE
        Dim SysOsmode As Integer = Application.GetSystemVariable("OSMODE")

        ' Modifie OSMODE en ne prenant pas en compte les Objets pendant la saisi d'un tuyaux.
        Application.SetSystemVariable("OSMODE", 12)

        ' OSMODE was saved and changed just before this jig. The restore sits after the If, so a
        ' cancelled jig returning Nothing still gets the original value back.
        Dim polyC As Spline = SetSplineJig()
        If polyC IsNot Nothing Then

            ' The length in drawing units is divided by 1000 × ScaleFactor and rounded to 2
            ' decimals. For example, 12346 units at ScaleFactor 1 give 12.35, and at ScaleFactor 2
            ' give 6.17 (12346 / 2000 = 6.173). A ScaleFactor of 0 makes the divisor 0, and the
            ' Double result is non-finite rather than an error.
            Dim Longueur As Double = Math.Round(GetSplineLength(polyC) / (1000 * ScaleFactor), 2)

            Dim Obj As New CsObjProperties

            Csp = New CsSymProperties

            Dim propcolls As PropertiesColl = Obj.NewProperty(Longueur, "SSOBJPROPERTIES")

            Dim PropColl As PropertiesColl

            ' Définition des propriétés du tuyaux.
            With Csp
                .ObjectType = "SSTBPEX"
                .TypeName = "TUBE PEX SSIGE"
                .CFC = "SS_S"
                PropColl = .AddProperties(propcolls)
            End With

            ' Initialisation des propriétés spécifiques aux tuyaux.
            PropColl.Key("LDEPART").Data = Longdepart
            PropColl.Key("LFIN").Data = LongFin
            ' Total = measured length + end length + start length, e.g. 12.35 + 0.5 + 0.3 = 13.15.
            ' The SSPEX16/20/25 commands pass 0 for both, so there the total equals the measured
            ' length.
            PropColl.Key("LTOTALE").Data = (Longueur + LongFin + Longdepart)
            PropColl.Key("UR").Data = UR
            PropColl.Key("DIEXT").Data = Diametre

            ' Ajoute la propriété pour stocker l'ObjectId de la polyligne parente en 1000 de la polyligne enfant.
            Dim objId As ObjectId = polyC.ObjectId

            ' Attache les données étendues au tuyaux.
            Csp.SetAt(objId, PropColl)

            Dim Informations As InformationItem

            ' No information record is written when the property collection is empty.
            If PropColl.Count > 0 Then
                Informations = New InformationItem
                With Informations
                    ' The information record is linked to the pipe by the handle of the same
                    ' ObjectId the properties were attached to.
                    .Handle = objId.Handle.Value
                    .AppName = "SELREVEL"
                    ' AppVersion comes from the user registry settings, with an empty string as
                    ' the default.
                    .AppVersion = GetRegUserApplication_Value("AppVersion", T_String, String.Empty.ToString).ToString
                    .AppGroupe = ""
                    .AppModule = ""
                    .AppMacro = ""
                    .ObjectType = "SSTBPEX"
                    .BlockName = ""
                    .FileName = ""
                    .NbReference = 0

                    ' Informations propres aux SSTUYAU
                    .Tarif = Obj.GetObjectTarif("TUBE PEX SSIGE")
                    ' The diameter is passed as text to look up the article, so 16.0 becomes "16".
                    .NoArticle = Obj.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                    .Désignation = "TUBE PEX SSIGE"
                    .Vue = TypeView.eDimensionnel
                    ' Qte reads the same entry 103 as PrpLtotal below, so the quantity and the
                    ' stored total stay equal.
                    .Qte = PropColl(103).Data
                    .NoTroncon = 0
                    .Longueur = 0

                    ' These entries are read by position, while the same collection was filled
                    ' above by key. A change to the order of properties in the collection changes
                    ' what lands in these fields.
                    .PrpHdépart = PropColl(100).Data
                    .PrpHfin = PropColl(101).Data
                    .PrpLongueur = PropColl(102).Data
                    .PrpLtotal = PropColl(103).Data

                    .PrpDiamètre = PropColl(105).Data.ToString
                End With

                ' Enregistre les informations du tuyaux pex qui seront accessible dans les données externes de la DWG.
                SetInformations(objId, Informations)
            End If

        End If

        ' Remet la valeur originale de la variable système OSMODE.
        Application.SetSystemVariable("OSMODE", SysOsmode)

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CreatePex
    ' DATE       : 18/10/2019
    ' DESCRIPTION: Creation d'un tuyaux Pex
    ' ***************************************************************************************************************** '
    Private Function CreatePex(ByVal Entity As Entity, ByVal Diametre As Double, ByVal Longdepart As Double, ByVal LongFin As Double,
                               ByVal UR As Integer) As Integer

        ' Pour controler l'execution de la commande.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        Dim ScaleFactor As Double = GetScaleFactor()
        Dim Longueur As Double

        Try

            ' A Nothing entity leaves the result at 0 and attaches nothing.
            If Entity IsNot Nothing Then

                ' Cast de l'objet entrant avec l'Objet natif
                If TypeOf Entity Is Polyline Or TypeOf Entity Is Polyline2d Then
                    ' This is the same conversion as in the drawing command: 12346 units at
                    ' ScaleFactor 1 give 12.35. Any other entity type leaves Longueur at 0, so
                    ' only polylines, 2D polylines and splines get a measured length.
                    Longueur = Math.Round(GetLwLength(Entity.ObjectId) / (1000 * ScaleFactor), 2)
                End If
                If TypeOf Entity Is Spline Then
                    Longueur = Math.Round(GetSplineLength(Entity.ObjectId) / (1000 * ScaleFactor), 2)
                End If

                Dim Obj As New CsObjProperties

                Csp = New CsSymProperties

                Dim propcolls As PropertiesColl = Obj.NewProperty(Longueur, "SSOBJPROPERTIES")

                Dim PropColl As PropertiesColl

                ' Définition des propriétés du tuyaux.
                With Csp
                    .ObjectType = "SSTBPEX"
                    .TypeName = "TUBE PEX SSIGE"
                    .CFC = "SS_S"
                    PropColl = .AddProperties(propcolls)
                End With

                ' Initialisation des propriétés spécifiques aux tuyaux.
                PropColl.Key("LDEPART").Data = Longdepart
                PropColl.Key("LFIN").Data = LongFin
                ' Same total as in the drawing command. From SetPex both extra lengths are always
                ' 0.
                PropColl.Key("LTOTALE").Data = (Longueur + LongFin + Longdepart)
                PropColl.Key("UR").Data = UR
                PropColl.Key("DIEXT").Data = Diametre

                ' Ajoute la propriété pour stocker l'ObjectId de la polyligne parente en 1000 de la polyligne enfant.
                Dim objId As ObjectId = Entity.ObjectId

                ' Attache les données étendues au tuyaux.
                Csp.SetAt(objId, PropColl)

                Dim Informations As InformationItem

                If PropColl.Count > 0 Then
                    Informations = New InformationItem
                    With Informations
                        .Handle = objId.Handle.Value
                        .AppName = "SELREVEL"
                        .AppVersion = GetRegUserApplication_Value("AppVersion", T_String, String.Empty.ToString).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBPEX"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0

                        ' Informations propres aux SSTUYAU
                        .Tarif = Obj.GetObjectTarif("TUBE PEX SSIGE")
                        .NoArticle = Obj.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                        .Désignation = "TUBE PEX SSIGE"
                        .Vue = TypeView.eDimensionnel
                        .Qte = PropColl(103).Data
                        .NoTroncon = 0
                        .Longueur = 0

                        .PrpHdépart = PropColl(100).Data
                        .PrpHfin = PropColl(101).Data
                        .PrpLongueur = PropColl(102).Data
                        .PrpLtotal = PropColl(103).Data
                        .PrpDiamètre = PropColl(105).Data.ToString
                    End With

                    ' Enregistre les informations du tuyaux pex qui seront accessible dans les données externes de la DWG.
                    SetInformations(objId, Informations)
                End If

                ' The function name is the return variable and starts at 0. The result is 1 when
                ' the pipe was created, and 0 when Entity is Nothing or an exception was caught.
                ' SetPex adds it straight to its created count.
                CreatePex += 1

            End If
        Catch ex As Exception
            ' The exception is only reported. The caller still receives 0 and carries on with the
            ' next object.
            Ed.WriteMessage(vbCrLf & "*Erreur* CreatePex")
        End Try

    End Function
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPexSet16
    ' DATE       : 15/10/2019
    ' DESCRIPTION: Passage de la commande SET (Redimensionne une polyligne en élément SSIGE)
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEXSET16", CommandFlags.UsePickSet)> Public Sub CmdPexSet16()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        'Start a transaction
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try

            ' SetPex opens its own transaction for each object while this one is active, so each
            ' inner Commit only hands its changes up to this transaction. Nothing reaches the
            ' drawing until tr.Commit below, and an exception before it discards the changes made
            ' to every selected object.
            Using (tr)

                ' Selection des objets.
                Dim PsRes As PromptSelectionResult = Ed.SelectImplied()

                ' Error means no pickfirst set was active, so the user is prompted. A cancelled
                ' prompt leaves the status other than OK, and nothing is changed.
                If PsRes.Status = PromptStatus.Error Then

                    Dim prSelOpts As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = ControlChars.Lf & "Sélectionnez des Polylignes ou des Splines : "
                    }

                    PsRes = Ed.GetSelection(prSelOpts)

                Else
                    ' A pickfirst set was used; it is cleared so the objects do not stay selected
                    ' for the next command.
                    Dim obj As ObjectId() = Nothing
                    Ed.SetImpliedSelection(obj)
                End If

                ' Un jeu de sélection existe.
                If PsRes.Status = PromptStatus.OK Then

                    ' Cast la sélection en tableau d'ObjectId.
                    Dim SelObjId As ObjectId() = PsRes.Value.GetObjectIds()

                    ' Each id is handled on its own. SetPex catches its own errors, so one failing
                    ' object does not stop the loop.
                    For Each objId As ObjectId In SelObjId

                        ' Mise à jour ou création du Tuyaux Pex /////////////////////////////////////////////////////////
                        SetPex(objId, 16, NewObjects, UpdatedObjects)

                    Next objId

                End If

                ' Tous les objets sont créés, on peut valider la transaction
                tr.Commit()

            End Using

        Catch ex As Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET16")
        End Try

        ' SetPex updates both counters through ByRef arguments, once per processed object.
        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPexSet20
    ' DATE       : 15/10/2019
    ' DESCRIPTION: Passage de la commande SET (Redimensionne une polyligne en élément SSIGE)
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEXSET20", CommandFlags.UsePickSet)> Public Sub CmdPexSet20()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        'Start a transaction
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try

            Using (tr)

                ' Selection des objets.
                Dim PsRes As PromptSelectionResult = Ed.SelectImplied()

                If PsRes.Status = PromptStatus.Error Then

                    Dim prSelOpts As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = ControlChars.Lf & "Sélectionnez des Polylignes ou des Splines : "
                    }

                    PsRes = Ed.GetSelection(prSelOpts)

                Else
                    Dim obj As ObjectId() = Nothing
                    Ed.SetImpliedSelection(obj)
                End If

                ' Un jeu de sélection existe.
                If PsRes.Status = PromptStatus.OK Then

                    ' Cast la sélection en tableau d'ObjectId.
                    Dim SelObjId As ObjectId() = PsRes.Value.GetObjectIds()

                    For Each objId As ObjectId In SelObjId

                        ' Mise à jour ou création du Tuyaux Pex /////////////////////////////////////////////////////////
                        SetPex(objId, 20, NewObjects, UpdatedObjects)

                    Next objId

                End If

                ' Tous les objets sont créés, on peut valider la transaction
                tr.Commit()

            End Using

        Catch ex As Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET20")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPexSet25
    ' DATE       : 15/10/2019
    ' DESCRIPTION: Passage de la commande SET (Redimensionne une polyligne en élément SSIGE)
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEXSET25", CommandFlags.UsePickSet)> Public Sub CmdPexSet25()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        'Start a transaction
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try

            Using (tr)

                ' Selection des objets.
                Dim PsRes As PromptSelectionResult = Ed.SelectImplied()

                If PsRes.Status = PromptStatus.Error Then

                    Dim prSelOpts As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = ControlChars.Lf & "Sélectionnez des Polylignes ou des Splines : "
                    }

                    PsRes = Ed.GetSelection(prSelOpts)

                Else
                    Dim obj As ObjectId() = Nothing
                    Ed.SetImpliedSelection(obj)
                End If

                ' Un jeu de sélection existe.
                If PsRes.Status = PromptStatus.OK Then

                    ' Cast la sélection en tableau d'ObjectId.
                    Dim SelObjId As ObjectId() = PsRes.Value.GetObjectIds()

                    For Each objId As ObjectId In SelObjId

                        ' Mise à jour ou création du Tuyaux Pex /////////////////////////////////////////////////////////
                        SetPex(objId, 25, NewObjects, UpdatedObjects)

                    Next objId

                End If

                ' Tous les objets sont créés, on peut valider la transaction
                tr.Commit()

            End Using

        Catch ex As Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET25")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : CmdPexSet32
    ' DATE       : 15/10/2019
    ' DESCRIPTION: Passage de la commande SET (Redimensionne une polyligne en élément SSIGE)
    ' ***************************************************************************************************************** '
    <CommandMethod("SSPEXSET32", CommandFlags.UsePickSet)> Public Sub CmdPexSet32()

        ' Vérification de la licence.
        If Not AcLicence.IsValidLicence Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        'Start a transaction
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try

            Using (tr)

                ' Selection des objets.
                Dim PsRes As PromptSelectionResult = Ed.SelectImplied()

                If PsRes.Status = PromptStatus.Error Then

                    Dim prSelOpts As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = ControlChars.Lf & "Sélectionnez des Polylignes ou des Splines : "
                    }

                    PsRes = Ed.GetSelection(prSelOpts)

                Else
                    Dim obj As ObjectId() = Nothing
                    Ed.SetImpliedSelection(obj)
                End If

                ' Un jeu de sélection existe.
                If PsRes.Status = PromptStatus.OK Then

                    ' Cast la sélection en tableau d'ObjectId.
                    Dim SelObjId As ObjectId() = PsRes.Value.GetObjectIds()

                    ' Same flow as SSPEXSET16. The article lookup receives "32".
                    For Each objId As ObjectId In SelObjId

                        ' Mise à jour ou création du Tuyaux Pex /////////////////////////////////////////////////////////
                        SetPex(objId, 32, NewObjects, UpdatedObjects)

                    Next objId

                End If

                ' Tous les objets sont créés, on peut valider la transaction
                tr.Commit()

            End Using

        Catch ex As Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPEXSET32")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pex créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pex modifié(s)...")

    End Sub
    ' ***************************************************************************************************************** '

    ' ***************************************************************************************************************** '
    ' ROUTINE    : SetPex
    ' DATE       : 15/10/2019
    ' DESCRIPTION: Mise à jour/Création des propriétés des Pex
    ' ***************************************************************************************************************** '
    Private Sub SetPex(ByVal ObjId As ObjectId, Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        'Start a transaction
        Dim tr As Transaction = Db.TransactionManager.StartTransaction()

        Dim Longueur As Double = 0

        Try
            ' When called from the SSPEXSET commands, this transaction is nested inside theirs, so
            ' its Commit only becomes final when the outer transaction commits.
            Using (tr)

                ' Opened for write because both the update and the creation path change its data.
                ' With openErased False, an erased id throws and ends up in the Catch below.
                Dim Ent As Entity = tr.GetObject(ObjId, OpenMode.ForWrite, False)

                ' Other entity types in the selection are skipped without being counted, and the
                ' transaction still commits.
                If TypeOf Ent Is Polyline Or TypeOf Ent Is Polyline2d Or TypeOf Ent Is Spline Then

                    Csp = New CsSymProperties

                    Dim PropColl As PropertiesColl = Csp.GetAt(ObjId)

                    ' A pipe counts as existing only when it has both properties and an
                    ' information record. An entity with only one of them goes through CreatePex
                    ' and gets a fresh set built from its current length.
                    Dim Informations As InformationItem = Csp.GetSymInfos(ObjId)

                    ' Teste la présences des propriétés des Pex ou pas.
                    If PropColl.Count > 0 And Not IsNothing(Informations) Then

                        ' Mise a jour des propriétés.
                        With Csp
                            .ObjectType = "SSTBPEX"
                            .TypeName = "TUBE PEX SSIGE"
                            .CFC = "SS_S"

                            ' Propriétés de SSTBPEX.
                            PropColl.Key("ObjectType").Data = "SSTBPEX"
                            PropColl.Key("TypeName").Data = "TUBE PEX SSIGE"
                            PropColl.Key("CFC").Data = "SS_S"
                            ' On update, only the diameter among the pipe values is rewritten.
                            ' LDEPART, LFIN and LTOTALE keep what PropColl already holds, so the
                            ' length is not re-measured here.
                            PropColl.Key("DIEXT").Data = Diametre
                        End With
                        Csp.SetAt(ObjId, PropColl)

                        ' Mise à jour de l'étiquette de base.
                        Dim CsTSL As New CsObjProperties

                        ' Met à jour les Informations si elles sont présentes.
                        With Informations
                            .ObjectType = "SSTBPEX"
                            .Tarif = CsTSL.GetObjectTarif("TUBE PEX SSIGE")
                            .NoArticle = CsTSL.GetNoArticle("TUBE PEX SSIGE", Diametre.ToString)
                            .Désignation = "TUBE PEX SSIGE"
                        End With
                        CsTSL.UpdateSymInformations(ObjId, PropColl, Informations)

                        ' The label update comes after the properties and the information record
                        ' have been written, and it receives Csp.ObjectType as set to "SSTBPEX"
                        ' above.
                        CsTSL.MajEtiquette(ObjId, PropColl, Csp.ObjectType)

                        ' Incrémentation du compteur de modif
                        UpdatedObjects += 1
                    Else

                        ' Création
                        NewObjects += CreatePex(Ent, Diametre, 0, 0, 0)

                    End If
                End If

                ' Tous les objets sont créés, on peut valider la transaction
                tr.Commit()

            End Using

        Catch ex As Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SetPex")
        End Try

    End Sub
    ' ***************************************************************************************************************** '

End Class
End Namespace
