' AutoCAD commands that turn selected lightweight polylines into stainless tube objects of a fixed
' outer diameter, plus one command that finds and highlights the tubes already in the drawing.
' Each SSINOXnn command opens a transaction, takes the pickfirst set or prompts for a selection,
' and calls SetInox once per selected id with its own diameter, passing two counters by reference.
' SetInox opens the entity in a nested transaction. If a polyline already has a property
' collection and an information item, SetInox rewrites its type and diameter and refreshes its
' information and label; otherwise it hands the polyline to CreateInox, which builds the
' properties from the polyline's length. The counters come back to the command, which prints them
' only after its own transaction has finished.
Option Compare Text
#Region "Imports..."
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.DatabaseServices.TransactionManager
Imports Autodesk.AutoCAD.EditorInput
Imports LorbeNia
Imports Autodesk.AutoCAD.Runtime
Imports MelviBex
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports SylaVo.CsAcAppUtils

#End Region 'Imports

Namespace SSAcApp
#Region "Classe CsInox..."
''' <summary>
''' Its methods carry CommandMethod and are not Shared, so AutoCAD creates an instance of this class
''' for each document that runs one of these commands, and the Csp field lives on that instance.
''' </summary>
Public Class CsInox


#End Region ''Classe CsInox

#Region "Attributs..."
    ''' <summary>
    ''' Working property object shared by SetInox and CreateInox. Each of them replaces it with a
    ''' new CsSymProperties before use, so it only ever holds the state of the polyline processed
    ''' last.
    ''' </summary>
    Dim Csp As CsSymProperties
#End Region 'Attributs

#Region "Methodes..."

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Read-only search: it opens no transaction and changes no data, it only highlights and
    ''' counts.
    ''' </summary>
    <CommandMethod("SSINOXSELECT")>
    Public Sub CmdInoxSelect()
        ' When the licence check fails the command returns silently, with no message.
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************

        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim SymList As New ObjectIdCollection
        Dim SymListAll As New ObjectIdCollection
        ' The empty collection created just above is replaced by the one GetFilterSelAll returns,
        ' built from the entity-name list and the CsSymObjectsTypes types passed here.
        SymListAll = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE",
                                   CsSymObjectsTypes.GetTypesObjects, False, True)
        For Each itm As ObjectId In SymListAll
            ' Keeps only ids tagged with the type key SSTBINOX, the same ObjectType string that
            ' CreateInox and SetInox write onto tubes.
            If CsXrecord.IsSpecOjectType(itm, "SSTBINOX") Then
                SymList.Add(itm)
                ' Each match is highlighted so the user can see it, and nothing in this method
                ' turns the highlight off again.
                CsGetEntity.Highlight(itm, True)
            End If
        Next
        ' With at least one match the count is printed and the Sub exits, so the "none found"
        ' message further down is reached only when the count is zero.
        If SymList.Count > 0 Then
            ed.WriteMessage(vbCrLf & SymList.Count.ToString & " " & "Tube(s) Inox trouvé(s) !.")
            For Each ent As ObjectId In SymList
            Next
            Exit Sub
        End If
        ed.WriteMessage(vbCrLf & "Aucun Tube Inox trouvé !.")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' UsePickSet lets the command read objects selected before it started. Every tube created or
    ''' updated by this command gets diameter 15.
    ''' </summary>
    <CommandMethod("SSINOX15", CommandFlags.UsePickSet)>
    Public Sub CmdInox15()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        ' Outer transaction for the whole command. The SetInox calls open their own transactions
        ' inside it, and those nest, so their changes stay in the drawing only if this outer
        ' transaction commits.
        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                ' SelectImplied gives status Error when nothing was preselected, and only then is
                ' the user prompted. Any other status, including a preselection, goes to the Else
                ' branch.
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    ' This prompt accepts any entity types. Entities that are not lightweight
                    ' polylines are skipped later in SetInox without being counted.
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                ' A cancelled or empty prompt leaves the status not OK, so nothing is processed
                ' but the empty transaction is still committed.
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' NewObjects and UpdatedObjects go in ByRef, so every SetInox call adds to
                        ' the same two totals.
                        SetInox(idObj,
                                  15,
                                  NewObjects, UpdatedObjects)
                    Next
                End If
                ' If an AutoCAD exception jumps past this line, disposing the transaction at End
                ' Using aborts it, together with the nested work already done.
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; any other exception type leaves the
            ' command unhandled.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX15")
        End Try
        ' The counts are printed after the Try block, so they reflect the calls made before any
        ' error. When both counts are zero nothing at all is printed.
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, but every selected polyline is given diameter 18.
    ''' </summary>
    <CommandMethod("SSINOX18", CommandFlags.UsePickSet)>
    Public Sub CmdInox18()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        ' Outer transaction, nested with the ones SetInox opens in the same way as in SSINOX15.
        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                ' Status Error means no preselection, so the user is prompted here.
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 18 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 18,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The message names this command so the user can tell which diameter run failed.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX18")
        End Try
        ' Only counts above zero are reported.
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, with diameter 22.
    ''' </summary>
    <CommandMethod("SSINOX22", CommandFlags.UsePickSet)>
    Public Sub CmdInox22()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 22 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 22,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions reach this message.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX22")
        End Try
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, with diameter 28.
    ''' </summary>
    <CommandMethod("SSINOX28", CommandFlags.UsePickSet)>
    Public Sub CmdInox28()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 28 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 28,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions reach this message.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX28")
        End Try
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, with diameter 35.
    ''' </summary>
    <CommandMethod("SSINOX35", CommandFlags.UsePickSet)>
    Public Sub CmdInox35()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 35 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 35,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions reach this message.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX35")
        End Try
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, with diameter 42.
    ''' </summary>
    <CommandMethod("SSINOX42", CommandFlags.UsePickSet)>
    Public Sub CmdInox42()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 42 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 42,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions reach this message.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX42")
        End Try
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Cresation d'un objet de type ssetude..."
    ''' <summary>
    ''' Same flow as SSINOX15, with diameter 54.
    ''' </summary>
    <CommandMethod("SSINOX54", CommandFlags.UsePickSet)>
    Public Sub CmdInox54()
        If Not AcLicence.IsValidLicence Then Exit Sub
        '************************************************************************
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using ts
                'Récupère le PickSet 1er
                Dim psr As PromptSelectionResult = ed.SelectImplied
                If psr.Status = PromptStatus.Error Then
                    'Sélectionne les objets
                    Dim pso As New PromptSelectionOptions
                    pso.SingleOnly = False
                    pso.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    psr = ed.GetSelection(pso)
                Else
                    'Vide la sélection
                    ed.SetImpliedSelection(New ObjectId() {})
                End If
                If psr.Status = PromptStatus.OK Then
                    'Traite les entités sélectionnées
                    For Each idObj As ObjectId In psr.Value.GetObjectIds
                        ' Diameter 54 is sent for each id, and the counters accumulate by
                        ' reference.
                        SetInox(idObj,
                                 54,
                                 NewObjects, UpdatedObjects)
                    Next
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions reach this message.
            ed.WriteMessage(vbCrLf & "*Erreur* SSINOX54")
        End Try
        If NewObjects > 0 Then ed.WriteMessage(vbCrLf & NewObjects.ToString & " Tube Inox créé(s)...")
        If UpdatedObjects > 0 Then ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & " Tube Inox modifié(s)...")

    End Sub
#End Region 'Cresation d'un objet de type ssetude

#Region "Traitement..."
    ''' <summary>
    ''' Attaches a fresh tube property collection and information item to a polyline. It returns 1
    ''' when Poly is not Nothing and no AutoCAD exception occurs before the counter is raised, and 0
    ''' otherwise. SetInox, its only caller here, passes zero for Longdepart, LongFin and UR.
    ''' </summary>
    Private Function CreateInox(ByVal Poly As Polyline, ByVal Diametre As Double, Longdepart As Double, LongFin As Double, UR As Int32) As Integer
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        Dim ObjectsCount As Integer
        Dim Scale As Double = CsAcFunctions.GetScaleFactor
        Try
            ' si Etude existe
            If Not Poly Is Nothing Then
                ' Converts the polyline length to drawing units over 1000 × scale, rounded to two
                ' decimals. For example, a length of 25000 with scale 1 gives 25, and with scale
                ' 10 gives 2.5. A scale of 0 gives an infinite length rather than an exception,
                ' because this is Double division.
                Dim LgPoly As Double = Math.Round(CsPolyline.GetLwLength(Poly) / (1000 * Scale), 2)
                'cacul descriptifs,diam,long
                Dim Ocp As New CsObjProperties
                Csp = New CsSymProperties
                Dim Col As PropertiesColl
                'ajout des propriétés caracteristique 
                Dim collprp As PropertiesColl = Ocp.NewProperty(LgPoly, "SSOBJPROPERTIES")
                With Csp
                    .ObjectType = "SSTBINOX"
                    .TypeName = "TUBE INOX SSIGE"
                    .CFC = "SS_S"
                    'ajout des propriétés ssetude
                    Col = .AddProperties(collprp)
                    'actualiser
                    Col.Key("LDEPART").Data = Longdepart
                    Col.Key("LFIN").Data = LongFin
                    ' The total is the polyline length plus both end lengths. Called from SetInox,
                    ' this gives 2.5 + 0 + 0 = 2.5 in the scale-10 example.
                    Col.Key("LTOTALE").Data = LgPoly + LongFin + Longdepart
                    Col.Key("UR").Data = UR
                    Col.Key("DIEXT").Data = Diametre
                End With
                Dim objId As ObjectId = Poly.ObjectId
                'création des propriétés csp du symbole 
                Csp.SetAt(objId, Col)
                ' An information item is built only when the collection holds at least one
                ' property, but the return count is raised either way.
                If Col.Count > 0 Then
                    'les Informations
                    Dim Infos As New InformationItem
                    With Infos
                        .Handle = objId.Handle.Value
                        .AppName = "SELREVEL"
                        ' The version is read from the user registry through CsRegistreApp, with
                        ' an empty string as the fallback value.
                        .AppVersion = CsRegistreApp.GetRegUserApplication_Value("AppVersion", TypeRegValue.REG_SZ, String.Empty.ToString).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBINOX"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0
                        .Tarif = Ocp.GetObjectTarif("TUBE INOX SSIGE")
                        ' The article number is looked up from the type name and the diameter's
                        ' string form; 15 becomes "15".
                        .NoArticle = Ocp.GetNoArticle("TUBE INOX SSIGE", Diametre.ToString)
                        .Désignation = "TUBE INOX SSIGE"
                        .Vue = TypeView.Element
                        ' The values from here on are read by position with Item rather than by
                        ' Key, so they depend on the order that AddProperties left in the
                        ' collection.
                        .Qte = Col.Item(103).Data
                        .NoTroncon = 0
                        .Longueur = 0
                        .PrpHdépart = Col.Item(100).Data
                        .PrpHfin = Col.Item(101).Data
                        .PrpLongueur = Col.Item(102).Data
                        .PrpLtotal = Col.Item(103).Data
                        .PrpDiamètre = Col.Item(105).Data.ToString
                    End With
                    'création des informations
                    CsSymInformations.SetInformations(objId, Infos)
                End If
                'Compteur
                ObjectsCount += 1
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception the counter has not been raised yet, so the function returns
            ' 0 even if the properties were already written.
            ed.WriteMessage(vbCrLf & "*Erreur* CreateInox")
        End Try

        'retourne le nombre d'objets créés
        CreateInox = ObjectsCount

    End Function

    ''' <summary>
    ''' Applies one diameter to one selected object. A polyline that already has properties and an
    ''' information item is updated in place and counted in UpdatedObjects. Any other polyline is
    ''' created through CreateInox and counted in NewObjects. Non-polyline entities change neither
    ''' counter.
    ''' </summary>
    Private Sub SetInox(ByVal ObjId As ObjectId,
                        ByVal Diametre As Double,
                        ByRef NewObjects As Integer,
                        ByRef UpdatedObjects As Integer
                       )
        ' Acces au Document Actif
        Dim curDoc As Document = Core.Application.DocumentManager.MdiActiveDocument
        ' Acces a la BD
        Dim curDb As Database = HostApplicationServices.WorkingDatabase
        ' Acces a l'editeur
        Dim ed As Editor = curDoc.Editor

        ' This transaction nests inside the calling command's transaction, so its commit takes
        ' lasting effect only when the outer one commits.
        Dim ts As Transaction = curDb.TransactionManager.StartTransaction
        Dim LgPoly As Double = 0.0
        Try
            Using ts
                Dim Ent As Entity = ts.GetObject(ObjId, OpenMode.ForWrite, False)
                ' Only Autodesk Polyline, the lightweight polyline, passes this test. Splines and
                ' other entities fall through to the commit with no change.
                If TypeOf Ent Is Polyline Then
                    Dim Poly As Polyline = ts.GetObject(ObjId, OpenMode.ForRead, False)
                    Csp = New CsSymProperties
                    'recuperation des proprietes
                    Dim Pc As PropertiesColl = Csp.GetAt(ObjId)
                    Dim infocad As InformationItem = Csp.GetSymInfos(ObjId)
                    ' Both conditions are required for an in-place update. An object missing
                    ' either one is rebuilt by CreateInox with zero start length, end length and
                    ' UR.
                    If Pc.Count > 0 And Not infocad Is Nothing Then
                        With Csp
                            .ObjectType = "SSTBINOX"
                            .TypeName = "TUBE INOX SSIGE"
                            .CFC = "SS_S"
                            Pc.Key("ObjectType").Data = "SSTBINOX"
                            Pc.Key("TypeName").Data = "TUBE INOX SSIGE"
                            Pc.Key("CFC").Data = "SS_S"
                            ' Only the type fields and DIEXT are rewritten. LDEPART, LFIN and
                            ' LTOTALE keep their stored values and are not recomputed here.
                            Pc.Key("DIEXT").Data = Diametre
                            For Each Prp As PropertiesItem In Pc
                                ' Dumps every property except RESERVED to the debug output. Option
                                ' Compare Text makes this label match case-insensitive.
                                If Not Prp.Label = "RESERVED" Then
                                    Debug.WriteLine("Label : " & Prp.Label & " --> Data : " & Prp.Data.ToString)
                                End If
                            Next
                            ' Saves the edited collection back onto the same object before the
                            ' information item is refreshed from it.
                            Csp.SetAt(ObjId, Pc)
                            Dim Ocp As New CsObjProperties

                            'Modification des Etiquettes/Informations
                            With infocad
                                ' Only these four information fields change. The handle, quantity
                                ' and other stored fields stay as they were.
                                .ObjectType = "SSTBINOX"
                                .Tarif = Ocp.GetObjectTarif("TUBE INOX SSIGE")
                                .NoArticle = Ocp.GetNoArticle("TUBE INOX SSIGE", Diametre.ToString)
                                .Désignation = "TUBE INOX SSIGE"
                            End With
                            'Mise à jour des informations
                            Ocp.UpdateSymInformations(ObjId, Pc, infocad)
                            ' .ObjectType here refers to the enclosing With Csp, so the label
                            ' update receives "SSTBINOX".
                            Ocp.MajEtiquette(ObjId, Pc, .ObjectType)
                        End With
                        ' This increment runs only if the property and label updates above finish
                        ' without an AutoCAD exception.
                        UpdatedObjects += 1
                    Else
                        ' CreateInox returns 0 or 1, so a failed creation adds nothing to the
                        ' total.
                        NewObjects += CreateInox(Poly, Diametre, 0, 0, 0)
                    End If
                End If
                ts.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception this inner transaction is disposed without a commit, and
            ' neither counter changes for this object.
            ed.WriteMessage(vbCrLf & "*Erreur* CreatePe")
        End Try

    End Sub

#End Region 'Traitement

#End Region ' Methodes


End Class

End Namespace
