' Eight commands tag selected polylines as "TUBE EU PE SILENT" objects with a fixed outer
' diameter, and a ninth one finds and highlights those already tagged. Each diameter command gets
' its selection (the implied one if it exists, otherwise a prompt), opens an outer transaction and
' passes each picked id to SetPeSilent, which opens a nested transaction per entity. SetPeSilent
' updates the stored properties and informations when both are present, and otherwise hands the
' polyline to CreatePeSilent to build them from its length. New and updated objects are counted
' through ByRef counters and reported once the outer transaction is done.
Option Compare Text

Imports System
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Imports ACSDB = Autodesk.AutoCAD.DatabaseServices
Imports ACAP = Autodesk.AutoCAD.ApplicationServices.Application
Imports ACSM = Autodesk.AutoCAD.ApplicationServices.Core
Imports WinCom = MelviBex
Imports PeltaNia
Imports ObnoTia
Imports TelreNex
Imports LanvoVia
Imports LorbeNia
Imports SylaVo.CsAcAppUtils

Namespace SSAcApp

    Public Class CsPes
        ''' <summary>
        ''' Shared scratch state: SetPeSilent and CreatePeSilent each replace it with a fresh
        ''' CsSymProperties before use, so nothing carries over between entities or calls.
        ''' </summary>
        Dim Csp As CsSymProperties

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Read-only search command: it changes no data and only highlights and counts entities
        ''' already tagged with the "SSTBEUPESILENT" object type.
        ''' </summary>
        <CommandMethod("SSPESSELECT")>
        Public Sub CmdPesSelect()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim SelObjIdsCollection As New ObjectIdCollection
            Dim SelEntIdsCollection As New ObjectIdCollection
            ' The type list from CsSymObjectsTypes is passed to the filtered selection below
            ' together with the DXF type names.
            Dim TypeObjects = CsSymObjectsTypes.GetTypesObjects()

            ' Gathers candidate ids of the three curve kinds named in the filter string through
            ' CsGetEntity.GetFilterSelAll; the boolean arguments are passed unchanged to that
            ' helper.
            SelEntIdsCollection = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", TypeObjects, False, True)
            For Each EntityId As ACSDB.ObjectId In SelEntIdsCollection
                ' Only entities that CsXrecord reports as being of the "SSTBEUPESILENT" type are
                ' kept and highlighted; other polylines and splines are skipped without a message.
                If CsXrecord.IsSpecOjectType(EntityId, "SSTBEUPESILENT") Then
                    SelObjIdsCollection.Add(EntityId)
                    CsGetEntity.Highlight(EntityId, True)
                End If
            Next
            ' The message gives the number of matches, for example "3 Pe Silent trouvé(s) !." when
            ' three tagged polylines are found.
            If SelObjIdsCollection.Count > 0 Then
                ed.WriteMessage(vbCrLf & SelObjIdsCollection.Count.ToString & " Pe Silent trouvé(s) !.")
                For Each lid As ACSDB.ObjectId In SelObjIdsCollection
                Next
            Else
                ed.WriteMessage(vbCrLf & "Aucun Pe Silent trouvé !.")
            End If
        End Sub

        ''' <summary>
        ''' Assigns diameter 56 to the selected polylines; the seven other diameter commands below
        ''' repeat this body and differ only in the value passed to SetPeSilent and in the error
        ''' text.
        ''' </summary>
        <CommandMethod("SSPES56", CommandFlags.Modal)>
        Public Sub CmdPes56()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            ' Outer transaction: each SetPeSilent call starts a nested transaction inside it, so
            ' the nested commits only persist if this one commits too.
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            ' Counters passed ByRef to SetPeSilent, which adds 1 to iNew for each created object
            ' and 1 to iUpd for each updated one.
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    ' A pre-selection made before the command is used first; an Error status means
                    ' there is none, so the user is prompted instead.
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ' The implied selection is cleared once it has been taken, so the picked
                        ' entities no longer stay selected after the command.
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    ' A cancelled or empty prompt leaves a status other than OK, and then nothing
                    ' is processed, but the transaction is still committed.
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            ' The selection is not filtered by type here; SetPeSilent ignores any
                            ' entity that is not a Polyline.
                            SetPeSilent(visibleId, 56, iNew, iUpd)
                        Next
                    End If
                    ' Without this commit, disposing the transaction at End Using would abort it
                    ' and undo all the nested changes made by SetPeSilent.
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES56")
            End Try

            ' The counts are reported after the Try block, so they include items handled before an
            ' error and are only shown when non-zero.
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 63 passed as the diameter that ends up in DIEXT and in the
        ''' catalogue lookup key "63".
        ''' </summary>
        <CommandMethod("SSPES63", CommandFlags.Modal)>
        Public Sub CmdPes63()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 63, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPE63")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 75 passed as the diameter.
        ''' </summary>
        <CommandMethod("SSPES75", CommandFlags.Modal)>
        Public Sub CmdPes75()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 75, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES75")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If

        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 90 passed as the diameter.
        ''' </summary>
        <CommandMethod("SSPES90", CommandFlags.Modal)>
        Public Sub CmdPes90()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 90, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES90")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 110 passed as the diameter; Double 110 becomes the catalogue
        ''' key "110".
        ''' </summary>
        <CommandMethod("SSPES110", CommandFlags.Modal)>
        Public Sub CmdPes110()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 110, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES110")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 125 passed as the diameter.
        ''' </summary>
        <CommandMethod("SSPES125", CommandFlags.Modal)>
        Public Sub CmdPes125()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 125, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES125")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 135 passed as the diameter.
        ''' </summary>
        <CommandMethod("SSPES135", CommandFlags.Modal)>
        Public Sub CmdPes135()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 135, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES135")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Same flow as CmdPes56, with 160 passed as the diameter.
        ''' </summary>
        <CommandMethod("SSPES160", CommandFlags.Modal)>
        Public Sub CmdPes160()
            If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Success Then
                Return
            End If
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Dim iNew = 0
            Dim iUpd = 0
            Try
                Using (tr) 'CreatePeSilent : Diametre, Longdepart, LongFin, UR
                    Dim Result As PromptSelectionResult
                    Result = ed.SelectImplied
                    If Result.Status = PromptStatus.Error Then
                        Dim Options As New PromptSelectionOptions
                        Options.SingleOnly = False
                        Options.MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                        Result = ed.GetSelection(Options)
                    Else
                        ed.SetImpliedSelection(DirectCast(Nothing, ACSDB.ObjectId()))
                    End If
                    If Result.Status = PromptStatus.OK Then
                        For Each visibleId In Result.Value.GetObjectIds
                            SetPeSilent(visibleId, 160, iNew, iUpd)
                        Next
                    End If
                    tr.Commit()
                End Using
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* SSPES160")
            End Try
            If iNew > 0 Then
                ed.WriteMessage(vbCrLf & iNew.ToString & "  Pe Silent créé(s)...")
            End If
            If iUpd > 0 Then
                ed.WriteMessage(vbCrLf & iUpd.ToString & "  Pe Silent modifié(s)...")
            End If
        End Sub

        ''' <summary>
        ''' Builds the property collection and the informations record for a polyline that has
        ''' neither, then returns 1 when the whole build succeeds and 0 when Poly is Nothing or an
        ''' AutoCAD runtime exception interrupts it.
        ''' </summary>
        Private Function CreatePeSilent(ByVal Poly As Polyline, ByVal Diametre As Double, ByVal Longdepart As Double,
                        ByVal LongFin As Double, ByVal UR As Integer) As Integer
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim NewObjects As Integer
            Dim Prp As PropertiesColl
            Dim db As Database = HostApplicationServices.WorkingDatabase
            ' The scale factor divides the measured length, so lengths are stored in the same unit
            ' at any drawing scale.
            Dim mScale = CsAcFunctions.GetScaleFactor()
            Try
                If Not Poly Is Nothing Then
                    ' The length in the stored unit is rounded to two decimals; for example, a
                    ' length of 12500 with scale 1 gives 12500 / 1000 = 12.5, and 12345 with scale
                    ' 1 gives 12.35.
                    Dim mLongueur As Double = Math.Round(CsPolyline.GetLwLength(Poly) / (1000 * mScale), 2)
                    Dim obj As New CsObjProperties
                    ' Replacing the shared field here also discards whatever SetPeSilent had put
                    ' in it before calling this method.
                    Csp = New CsSymProperties
                    ' The defaults come from the "SSOBJPROPERTIES" parameters, seeded with the
                    ' rounded length; the keys set below then override them for this object type.
                    Dim Prpcoll As PropertiesColl = obj.NewProperty(mLongueur, "SSOBJPROPERTIES") 'Use default params from SSOBJPROPERTIES
                    With Csp '------>Use specific params
                        .ObjectType = "SSTBEUPESILENT"
                        .TypeName = "TUBE EU PE SILENT"
                        .CFC = "SS_S"
                        ' The type values are set on Csp before AddProperties, so the resulting
                        ' collection is built with them.
                        Prp = .AddProperties(Prpcoll)
                        'Modif
                        Prp.Key("LDEPART").Data = Longdepart
                        Prp.Key("LFIN").Data = LongFin
                        ' Total length is the polyline length plus both end lengths; with 12.5, 0
                        ' and 0 from SetPeSilent's create path, LTOTALE is 12.5.
                        Prp.Key("LTOTALE").Data = mLongueur + LongFin + Longdepart
                        Prp.Key("UR").Data = UR
                        Prp.Key("DIEXT").Data = Diametre
                        Dim PolyId As ACSDB.ObjectId = Poly.ObjectId
                        ' The finished collection is stored against the polyline's id, which
                        ' CsSymProperties.GetAt reads back on later runs of SetPeSilent.
                        Csp.SetAt(PolyId, Prp)
                        'Save Informations ----------------------------------
                        If Prp.Count > 0 Then
                            ' The informations record is only written when the collection has
                            ' entries, and it copies its quantities out of that collection, so it
                            ' matches what was just stored.
                            Dim Infos As New WinCom.InformationItem
                            With Infos
                                ' The record is linked to the polyline by the numeric value of its
                                ' handle.
                                .Handle = PolyId.Handle.Value
                                .AppName = "SELREVEL"
                                ' The application version is read from the user registry as a
                                ' string, with String.Empty as the default when the value is
                                ' absent.
                                .AppVersion = DirectCast(WinCom.CsRegistreApp.GetRegUserApplication_Value("AppVersion", WinCom.TypeRegValue.String, String.Empty),
                                                              String).ToString
                                .AppGroupe = ""
                                .AppModule = ""
                                .AppMacro = ""
                                .ObjectType = "SSTBEUPESILENT"
                                .BlockName = ""
                                .FileName = ""
                                .NbReference = 0
                                ' Price and article number are both looked up by the designation;
                                ' the article also uses the diameter text, so 90 gives the key
                                ' "90".
                                .Tarif = obj.GetObjectTarif("TUBE EU PE SILENT") 'Use Param but must on another table (Catalogue)
                                .NoArticle = obj.GetNoArticle("TUBE EU PE SILENT", Diametre.ToString) 'Use Param but must on another table (Catalogue)
                                .Désignation = "TUBE EU PE SILENT"
                                .Vue = WinCom.TypeView.EnPlan
                                ' The quantity is the total length, so the rounded polyline length
                                ' plus both end lengths is what the record counts.
                                .Qte = Prp.Key("LTOTALE").Data
                                .NoTroncon = 0
                                .Longueur = 0
                                .PrpHdépart = Prp.Key("LDEPART").Data
                                .PrpHfin = Prp.Key("LFIN").Data
                                ' LONGUEUR is not set in this method; its value is whatever
                                ' obj.NewProperty put in the collection.
                                .PrpLongueur = Prp.Key("LONGUEUR").Data
                                .PrpLtotal = Prp.Key("LTOTALE").Data
                                .PrpDiamètre = Prp.Key("DIEXT").Data.ToString
                            End With
                            ' Writes the record against the polyline id; SetPeSilent later finds
                            ' it through Csp.GetSymInfos.
                            CsSymInformations.SetInformations(PolyId, Infos)
                        End If
                        '---------------------------------------------------
                    End With
                    ' This is reached only if nothing above threw, so an interrupted build returns
                    ' 0 and SetPeSilent adds nothing to the new count.
                    NewObjects += 1
                End If
            Catch Ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* CreatePeSilent")
            End Try
            Return NewObjects
        End Function

        ''' <summary>
        ''' Applies the diameter to one entity and adds its result to exactly one of the two ByRef
        ''' counters, or to neither when the entity is not a Polyline or an exception occurs.
        ''' </summary>
        Private Sub SetPeSilent(ByVal ObjId As ACSDB.ObjectId, ByVal Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)
            Dim ed As Editor = ACSM.Application.DocumentManager.MdiActiveDocument.Editor
            Dim db As Database = HostApplicationServices.WorkingDatabase
            ' A nested transaction inside the command's outer one; its commit is only kept if the
            ' outer transaction commits too.
            Dim tr As Transaction = db.TransactionManager.StartTransaction()
            Try
                Using (tr)
                    ' The entity is opened for write before its type is tested, so any entity in
                    ' the selection is opened here, not only polylines.
                    Dim oEnt As Autodesk.AutoCAD.DatabaseServices.Entity = tr.GetObject(ObjId, OpenMode.ForWrite)
                    ' Only lightweight polylines (the Polyline class) are processed; other entity
                    ' types pass through without counting.
                    If TypeOf oEnt Is Polyline Then
                        Dim ThePoly As Polyline = tr.GetObject(ObjId, OpenMode.ForRead)
                        Dim TheId As ACSDB.ObjectId = ThePoly.ObjectId
                        ' A fresh instance is used per entity, so the type settings from the
                        ' previous entity do not leak into this one.
                        Csp = New CsSymProperties
                        Dim Prp As PropertiesColl = Csp.GetAt(TheId)
                        Dim Infos As WinCom.InformationItem = Csp.GetSymInfos(TheId)
                        ' The update path needs both stored data sets; if either one is missing
                        ' the object is built again from scratch in the Else branch.
                        If Prp.Count > 0 And Not Infos Is Nothing Then '------->if Prperties and Informations Exist
                            With Csp
                                .ObjectType = "SSTBEUPESILENT"
                                .TypeName = "TUBE EU PE SILENT"
                                .CFC = "SS_S"
                                ' The type keys are written both on Csp and into the collection,
                                ' so the stored data and the label agree with what CreatePeSilent
                                ' would produce.
                                Prp.Key("ObjectType").Data = "SSTBEUPESILENT"
                                Prp.Key("TypeName").Data = "TUBE EU PE SILENT"
                                Prp.Key("CFC").Data = "SS_S"
                                ' Only the diameter changes on an update; lengths, UR and end
                                ' lengths keep their stored values.
                                Prp.Key("DIEXT").Data = Diametre
                                For Each Prpitem As PropertiesItem In Prp
                                    If Prpitem.Label = "RESERVED" Then

                                    End If
                                Next
                                ' The modified collection is written back before the informations
                                ' are refreshed, because UpdateSymInformations receives this same
                                ' collection.
                                Csp.SetAt(TheId, Prp)
                                Dim obj As New CsObjProperties
                                With Infos
                                    .ObjectType = "SSTBEUPESILENT"
                                    ' Price and article number are looked up again, since the
                                    ' article depends on the new diameter text, for example "125"
                                    ' after SSPES125.
                                    .Tarif = obj.GetObjectTarif("TUBE EU PE SILENT") 'Use Param but must on another table (Catalogue)
                                    .NoArticle = obj.GetNoArticle("TUBE EU PE SILENT", Diametre.ToString) 'Use Param but must on another table (Catalogue)
                                    .Désignation = "TUBE EU PE SILENT"
                                End With
                                ' Passes the updated collection and record together to
                                ' CsObjProperties so the stored informations reflect the new
                                ' diameter.
                                obj.UpdateSymInformations(TheId, Prp, Infos)
                                ' The label is refreshed with Csp.ObjectType, which was set to
                                ' "SSTBEUPESILENT" just above.
                                obj.MajEtiquette(TheId, Prp, .ObjectType)
                            End With
                            UpdatedObjects += 1
                        Else '------------------------------------------------->if neither Properties nor Informations don't exist
                            ' Both end lengths and UR are created as 0, so the new object's total
                            ' length equals its rounded polyline length.
                            NewObjects += CreatePeSilent(ThePoly, Diametre, 0, 0, 0)
                        End If
                    End If
                    ' The commit is reached for non-polyline entities too; an AutoCAD runtime
                    ' exception skips it, so only this entity's changes are discarded and the loop
                    ' goes on with the next id.
                    tr.Commit()
                End Using
            Catch Ex As Autodesk.AutoCAD.Runtime.Exception
                ed.WriteMessage(vbCrLf & "*Erreur* CreatePeSilent")
            End Try
        End Sub

    End Class

End Namespace
