' Registers AutoCAD commands that tag selected lightweight polylines as reinforced-wall PE Silent
' pipes of a fixed outer diameter, and a command that finds and highlights polylines already
' tagged that way. Each diameter command (56, 63, 75, 90, 110, 125, 135, 160) gathers a selection
' and passes every selected id to SetPeSilent. SetPeSilent either rewrites the classification,
' diameter and pricing data on a polyline that already has properties and an information record,
' or calls CreatePeSilent to attach a new property set and record. Two counters are passed by
' reference through SetPeSilent so the command can report how many objects were created and how
' many were updated. The SSTBEUPESILENT object type written by both private methods is the tag the
' select command searches for. Option Compare Text makes string equality case-insensitive, which
' affects the label test in SetPeSilent.
Option Compare Text

Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Namespace SSAcApp
Public Class CsPes

#Region "Variables"

    ''' <summary>
    ''' Property helper shared by SetPeSilent and CreatePeSilent. Each of them assigns a new
    ''' instance before use, so nothing carries over between calls. When SetPeSilent falls through
    ''' to CreatePeSilent, the instance it made is replaced.
    ''' </summary>
    Dim Csp As LorbeNia.CsSymProperties

#End Region

#Region "Méthodes"

    '----------------------------------------------------------------------------------------------
    ' Sélection des Pe Silents 
    '----------------------------------------------------------------------------------------------
    '
    <CommandMethod("SSPESSELECT")> _
    Public Sub CmdPesSelect()

        ' Every command in this class returns silently when the licence check fails, before it
        ' touches the editor or the database.
        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor

        Dim PesIds As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection = New Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Dim SelIds As Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection = New Autodesk.AutoCAD.DatabaseServices.ObjectIdCollection
        Dim NomLayers As ArrayList

        ' The list from GetTypesObjects is passed as a filter argument to the selection below,
        ' together with the three entity type names.
        NomLayers = LorbeNia.CsSymObjectsTypes.GetTypesObjects()

        SelIds = LorbeNia.CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", NomLayers, False, True)

        Dim ObjId As ObjectId
        For Each ObjId In SelIds
            ' SSTBEUPESILENT is the object type written by CreatePeSilent and SetPeSilent, so only
            ' polylines processed by the diameter commands are kept, each one highlighted as it is
            ' found.
            If LorbeNia.CsXrecord.IsSpecOjectType(ObjId, "SSTBEUPESILENT") Then
                PesIds.Add(ObjId)
                LorbeNia.CsGetEntity.Highlight(ObjId, True)
            End If
        Next

        ' The count reported is of tagged objects, not of all candidates. When none are tagged, a
        ' single not-found message is printed.
        If PesIds.Count > 0 Then
            Ed.WriteMessage(vbCrLf + PesIds.Count.ToString + " Pe Silent trouvé(s) !.")
            For Each Id As ObjectId In PesIds
            Next
        Else
            Ed.WriteMessage(vbCrLf + "Aucun Pe Silent trouvé !.")
        End If

    End Sub

    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 56 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES56", CommandFlags.UsePickSet)> _
    Public Sub CmdPes56()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        ' This outer transaction covers the whole command. SetPeSilent opens its own transaction
        ' per object nested inside this one, so each per-object commit becomes permanent only when
        ' this transaction commits.
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Apart from the error text, Diam is the only value that differs among the eight diameter
        ' commands. It is written to DIEXT and used to look up the article number.
        Const Diam As Double = 56
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        ' These counters are updated by reference inside SetPeSilent. They are read after the Try,
        ' so the totals are still reported when an exception stops the loop partway.
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                ' Because of CommandFlags.UsePickSet, objects selected before the command are
                ' taken first. SelectImplied returns Error when there is no such selection, and
                ' only then is the user prompted.
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    ' If the user cancels or picks nothing, the status is not OK and the loop is
                    ' skipped, but the transaction is still committed with no changes.
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    ' Ids are passed on without a type check. SetPeSilent skips anything that is
                    ' not a Polyline.
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                ' Committing here makes the nested per-object commits permanent. If an AutoCAD
                ' exception escapes first, Using disposes the transaction uncommitted and all of
                ' its work is rolled back.
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught. An exception of any other type leaves
            ' the command unhandled.
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES56")
        End Try

        ' A message appears only for a nonzero total, so a run that changes nothing prints
        ' nothing.
        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 63 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES63", CommandFlags.UsePickSet)> _
    Public Sub CmdPes63()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 63 written to DIEXT. For example, selecting three untagged
        ' polylines reports 3 created.
        Const Diam As Double = 63
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only the command name in this error text differs from the other diameter commands.
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPE63")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 75 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES75", CommandFlags.UsePickSet)> _
    Public Sub CmdPes75()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 75 as the diameter passed to SetPeSilent for every selected
        ' id.
        Const Diam As Double = 75
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES75")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 90 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES90", CommandFlags.UsePickSet)> _
    Public Sub CmdPes90()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56. The value 90 becomes both DIEXT and the diameter key "90" for the
        ' article lookup.
        Const Diam As Double = 90
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES90")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 110 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES110", CommandFlags.UsePickSet)> _
    Public Sub CmdPes110()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 110. Rerunning it on polylines already tagged by SSPES90
        ' updates them, so they are counted as modified rather than created.
        Const Diam As Double = 110
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES110")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 125 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES125", CommandFlags.UsePickSet)> _
    Public Sub CmdPes125()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 125 as the diameter.
        Const Diam As Double = 125
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES125")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 135 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES135", CommandFlags.UsePickSet)> _
    Public Sub CmdPes135()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 135 as the diameter.
        Const Diam As Double = 135
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES135")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '------------------------------------------------------------------------------------------
    ' Créer un PE Silent de 160 de diamètre à partir d'une polyligne déjà en CCS
    '------------------------------------------------------------------------------------------

    <CommandMethod("SSPES160", CommandFlags.UsePickSet)> _
    Public Sub CmdPes160()

        If SylaVo.CsAcAppUtils.AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction
        ' Same flow as SSPES56, with 160 as the diameter.
        Const Diam As Double = 160
        Dim Res As PromptSelectionResult
        Dim SelIds() As ObjectId
        Dim Opts As PromptSelectionOptions

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0

        Try
            Using Tr
                Res = Ed.SelectImplied()
                If Res.Status = PromptStatus.Error Then
                    Opts = New PromptSelectionOptions
                    With Opts
                        .SingleOnly = False
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    End With
                    Res = Ed.GetSelection(Opts)
                Else
                    Ed.SetImpliedSelection(SelIds)
                End If

                If Res.Status = PromptStatus.OK Then
                    SelIds = Res.Value.GetObjectIds()
                    For Each Id As ObjectId In SelIds
                        SetPeSilent(Id, Diam, NewObjects, UpdatedObjects)
                    Next
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf + "*Erreur* SSPES160")
        End Try

        If NewObjects > 0 Then Ed.WriteMessage(vbCrLf + NewObjects.ToString + "  Pe Silent créé(s)...")
        If UpdatedObjects > 0 Then Ed.WriteMessage(vbCrLf + UpdatedObjects.ToString + "  Pe Silent modifié(s)...")

    End Sub
    '
    '-----------------------------------------------------------------------------
    ' Création du Tube en PE Silent (tube à paroi renforcée)
    '-----------------------------------------------------------------------------
    Private Function CreatePeSilent(Poly As Polyline, Diametre As Double, Longdepart As Double, LongFin As Double, UR As Integer) As Integer

        ' Starts at zero and becomes 1 only when a non-null polyline reaches the end of the block.
        ' A null polyline or an AutoCAD exception before the increment returns 0, which the caller
        ' adds to its created count.
        Dim NewObjects As Integer
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        ' Drawing scale factor, used to convert the polyline length into the stored length.
        Dim Echelle As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        Try
            If Poly Is Nothing = False Then
                ' The length is divided by 1000 times the scale and rounded to two decimals. For
                ' example, a 25000-unit polyline at scale 2 gives 25000 / 2000 = 12.5.
                Dim PesLength As Double = Math.Round((LorbeNia.CsPolyline.GetLwLength(Poly) / (1000 * Echelle)), 2)

                'Composition du PES
                Dim ObjProperties As New CsObjProperties
                Csp = New LorbeNia.CsSymProperties()

                Dim Props As LorbeNia.PropertiesColl
                ' Builds a property collection seeded with the computed length under the
                ' SSOBJPROPERTIES key. AddProperties then attaches it to Csp, which lets the named
                ' keys below be set.
                Dim Newprops As LorbeNia.PropertiesColl = ObjProperties.NewProperty(PesLength, "SSOBJPROPERTIES")
                Dim ObjId As Autodesk.AutoCAD.DatabaseServices.ObjectId

                With Csp
                    ' This is the same object type, type name and CFC that SetPeSilent writes on
                    ' update, so created and updated objects are classified identically.
                    .ObjectType = "SSTBEUPESILENT" : .TypeName = "TUBE EU PE SILENT" : .CFC = "SS_S"
                    Props = .AddProperties(Newprops)
                    Props.Key("LDEPART").Data = Longdepart
                    Props.Key("LFIN").Data = LongFin
                    ' The total is the polyline length plus both end lengths. SetPeSilent passes 0
                    ' for both ends, so a length of 12.5 gives LTOTALE 12.5.
                    Props.Key("LTOTALE").Data = PesLength + LongFin + Longdepart
                    Props.Key("UR").Data = UR
                    Props.Key("DIEXT").Data = Diametre

                End With

                ' Attacher Proprietes et informations
                ObjId = Poly.ObjectId
                ' Writes the property set onto the polyline through its id. The information record
                ' below is built and attached only when the collection holds at least one item.
                Csp.SetAt(ObjId, Props)
                If Props.Count > 0 Then
                    Dim TheSymbol As New MelviBex.InformationItem
                    With TheSymbol
                        ' The record is tied to the polyline by its handle value, which persists
                        ' with the drawing, unlike an ObjectId, which is valid only for the
                        ' session.
                        .Handle = ObjId.Handle.Value
                        .AppName = "SELREVEL"
                        ' The application version comes from a current-user registry value.
                        .AppVersion = (MelviBex.CsRegistreApp.GetRegUserApplication_Value("AppVersion", MelviBex.TypeRegValue.HKEY_CURRENT_USER, String.Empty.ToString)).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBEUPESILENT"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0
                        ' The price is looked up by type name, and the article number by type name
                        ' and diameter text. For example, SSPES56 passes 56, whose text is "56",
                        ' so the catalogue entry follows the command used.
                        .Tarif = ObjProperties.GetObjectTarif("TUBE EU PE SILENT")
                        .NoArticle = ObjProperties.GetNoArticle("TUBE EU PE SILENT", Diametre.ToString)
                        .Désignation = "TUBE EU PE SILENT"

                        .Vue = MelviBex.TypeView.iDangerView
                        ' The quantity and four dimension fields are read back from the collection
                        ' by fixed indices, and the diameter by index 105 as text. These reads
                        ' depend on AddProperties having produced items at those positions.
                        .Qte = CDbl(Props.Item(103).Data)
                        .NoTroncon = 0 : .Longueur = 0.0#
                        .PrpHdépart = CDbl(Props.Item(100).Data)
                        .PrpHfin = CDbl(Props.Item(101).Data)
                        .PrpLongueur = CDbl(Props.Item(102).Data)
                        .PrpLtotal = CDbl(Props.Item(103).Data)
                        .PrpDiamètre = Props.Item(105).Data.ToString()

                    End With
                    ' Stores the completed record against the polyline id.
                    LorbeNia.CsSymInformations.SetInformations(ObjId, TheSymbol)
                End If
                ' The object is counted even when the collection was empty and no record was
                ' attached.
                NewObjects += 1
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The error is only reported. If the failure came before the increment, the caller
            ' receives 0 and the created count does not change.
            Ed.WriteMessage(vbCrLf + "*Erreur* CreatePeSilent")
        End Try

        Return NewObjects

    End Function
    '
    Private Sub SetPeSilent(ObjId As ObjectId, Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        ' When called from a command, this transaction is nested in the command's transaction, so
        ' its commit is provisional until the outer one commits.
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction ' Objets éventuels  interrogés

        Dim Echelle As Double = 0.0#

        Try
            Using Tr
                ' The entity is opened for write so it can be modified. The second GetObject in
                ' the same transaction returns the same opened object, typed as Polyline.
                Dim SymEntity As Autodesk.AutoCAD.DatabaseServices.Entity = Tr.GetObject(ObjId, OpenMode.ForWrite, False)
                ' Only lightweight Polyline entities are processed. Any other type, including 2D
                ' and 3D polylines and splines, is skipped with neither counter changed.
                If TypeOf (SymEntity) Is Polyline Then
                    Dim Poly As Polyline = Tr.GetObject(ObjId, OpenMode.ForRead, False)

                    '-------------------------------------------------------
                    '1) Test objet symbole créé avec cette application
                    '-------------------------------------------------------
                    Csp = New LorbeNia.CsSymProperties()
                    ' The existing property set and information record decide the branch below.
                    ' Both must be read before the test because VB's And evaluates both operands.
                    Dim AllProps As LorbeNia.PropertiesColl = Csp.GetAt(ObjId)
                    Dim Symbol As MelviBex.InformationItem = Csp.GetSymInfos(ObjId)

                    ' The update branch needs both a non-empty property set and an information
                    ' record. A polyline lacking either goes through CreatePeSilent with zero end
                    ' lengths and UR 0, which builds a new property set from its current length.
                    If AllProps.Count > 0 And Symbol Is Nothing = False Then
                        ' Attributs CVS existant
                        With Csp
                            .ObjectType = "SSTBEUPESILENT" : .TypeName = "TUBE EU PE SILENT" : .CFC = "SS_S"
                            ' Classification is rewritten even on update, so a polyline tagged
                            ' with another type becomes PE Silent. Among the dimensions, only
                            ' DIEXT changes; the stored lengths keep their values.
                            AllProps.Key("ObjectType").Data = "SSTBEUPESILENT"
                            AllProps.Key("TypeName").Data = "TUBE EU PE SILENT"
                            AllProps.Key("CFC").Data = "SS_S"
                            AllProps.Key("DIEXT").Data = Diametre
                            For Each Prp As LorbeNia.PropertiesItem In AllProps
                                ' The test parses as (Label = "RESERVED") = False and, under
                                ' Option Compare Text, ignores case. Debug.WriteLine is compiled
                                ' only into builds that define DEBUG.
                                If Prp.Label = "RESERVED" = False Then System.Diagnostics.Debug.WriteLine("Label : " + Prp.Label + " --> Data : " + Prp.Data.ToString)
                            Next
                            ' The updated collection is written back before the record and label
                            ' are refreshed from it.
                            Csp.SetAt(ObjId, AllProps)

                            'Informations
                            Dim ObjProperties As New CsObjProperties
                            With Symbol
                                .ObjectType = "SSTBEUPESILENT"
                                ' The price and article are looked up again, so a diameter change
                                ' picks the article number that matches the new diameter.
                                .Tarif = ObjProperties.GetObjectTarif("TUBE EU PE SILENT")
                                .NoArticle = ObjProperties.GetNoArticle("TUBE EU PE SILENT", Diametre.ToString)
                                .Désignation = "TUBE EU PE SILENT"
                            End With
                            '
                            ' Mise à jour de la table Access des objets
                            ' Mise à jour de l'étiquette sur le plan
                            ObjProperties.UpdateSymInformations(ObjId, AllProps, Symbol)
                            ' The label refresh uses the object type just set on Csp, which is
                            ' SSTBEUPESILENT.
                            ObjProperties.MajEtiquette(ObjId, AllProps, .ObjectType)
                            ' Counted as updated whether or not any value actually changed.
                            ' Running the same command twice on one polyline reports it as created
                            ' the first time and modified the second.
                            UpdatedObjects += 1

                        End With

                    Else
                        ' Le symbole n'a pas été créé avec cette application !....
                        NewObjects += CreatePeSilent(Poly, Diametre, 0.0#, 0.0#, 0)

                    End If
                End If
                ' The commit runs even when the entity was skipped, so the nested transaction
                ' always ends committed on the normal path.
                Tr.Commit()

            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' On an AutoCAD exception, this nested transaction is disposed uncommitted, undoing
            ' this object's changes. The exception does not reach the caller, so the command
            ' continues with the next id.
            Ed.WriteMessage(vbCrLf + "*Erreur* CreatePeSilent")

        End Try


    End Sub

#End Region

End Class

End Namespace
