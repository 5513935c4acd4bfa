' Adds AutoCAD commands that turn selected polylines into "TUBE EU PE" objects of type "SSTBEUPE"
' with a fixed outer diameter. A separate command finds and highlights the objects that are
' already tagged. Each SSPE<n> command takes the pickfirst set or prompts for a selection, opens
' an outer transaction and calls SetPe for every picked id with its diameter. SetPe opens a nested
' transaction and either updates the properties, information XDATA and label of an already tagged
' polyline, or hands it to CreatePe, which computes the length and writes fresh properties and
' XDATA. The created and updated counts come back by reference to the command, which prints them
' after its transaction ends. Option Compare Text makes every string comparison with = or Select
' Case in this file case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices

Imports LorbeNia
Imports MelviBex

Imports Autodesk.AutoCAD.ApplicationServices.Core
Imports Autodesk.AutoCAD.Runtime

Imports Autodesk.AutoCAD.EditorInput

Imports Autodesk.AutoCAD.DatabaseServices

Imports Autodesk.AutoCAD.Geometry

Namespace SSAcApp
Public Class CsPe

#Region "Déclarations"
    ''' <summary>
    ''' Working properties handle shared by SetPe and CreatePe; each assigns a new instance before
    ''' using it, and CreatePe's assignment replaces the one SetPe set, so nothing should rely on
    ''' its value across calls.
    ''' </summary>
    Private Csp As CsSymProperties

#End Region

    ''' <summary>
    ''' Only lists objects: it asks CsGetEntity.GetFilterSelAll for POLYLINE, LWPOLYLINE and SPLINE
    ''' entities, keeps those whose xrecord gives the SSTBEUPE type, highlights each and reports the
    ''' count; no property is changed.
    ''' </summary>
    <CommandMethod("SSPESELECT")>
    Public Sub CmdPeSelect()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        ' An invalid licence ends the command silently, before any selection or highlighting; any
        ' other status lets it run.
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' PeColl receives only the members of LwColl that pass the SSTBEUPE test, so its count is
        ' what gets reported.
        Dim PeColl As New ObjectIdCollection '.Selection de Pe
        Dim LwColl As New ObjectIdCollection '.Selection de Polylignes

        '.Création de la Liste des types d'objets métiers
        Dim TypesObjectsList As ArrayList = CsSymObjectsTypes.GetTypesObjects()

        ' The type filter is a comma-separated list of DXF names, so old-style 2D/3D polylines,
        ' lightweight polylines and splines can all come back; the business type list and the
        ' flags are passed through as they stand.
        LwColl = CsGetEntity.GetFilterSelAll(True, "POLYLINE,LWPOLYLINE,SPLINE", TypesObjectsList, False, True)

        For Each Objid As ObjectId In LwColl
            ' Membership is decided by the xrecord, not by the geometry class, so a spline or
            ' old-style polyline carrying SSTBEUPE is listed too, although SetPe only ever tags
            ' lightweight polylines.
            If CsXrecord.IsSpecOjectType(Objid, "SSTBEUPE") Then
                PeColl.Add(Objid)
                '.Mise en adcf
                CsGetEntity.Highlight(Objid, True)
            End If
        Next

        ' Example: three tagged objects among the entities returned give the message "3 Pe
        ' trouvé(s) !."; with none, only the "Aucun" message is printed.
        If PeColl.Count > 0 Then
            Ed.WriteMessage(vbCrLf & PeColl.Count.ToString & " Pe trouvé(s) !.")
            For Each ObjId As ObjectId In PeColl

            Next
        Else
            Ed.WriteMessage(vbCrLf & "Aucun Pe trouvé !.")
        End If

    End Sub

    ''' <summary>
    ''' Tags the selection with diameter 56. SSPE63 to SSPE200 below follow the same steps and
    ''' differ only in the value passed to SetPe and the command name in the error message.
    ''' UsePickSet lets the command read objects picked before it was typed.
    ''' </summary>
    <CommandMethod("SSPE56", CommandFlags.UsePickSet)>
    Public Sub CmdPe56()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Outer transaction. The transaction SetPe opens for each object is nested inside it, so
        ' nothing SetPe commits stays in the database until acTrans itself commits below.
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        ' Passed ByRef to SetPe, which adds to them per polyline; both stay 0 when nothing is
        ' selected or every picked object is skipped.
        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            ' Using disposes acTrans on every exit; if an exception skips the Commit, the disposal
            ' aborts it together with every nested change.
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    ' SelectImplied reports Error when nothing was preselected, so only then is
                    ' the user prompted; the prompt has no filter, so any entity can be picked and
                    ' SetPe skips those that are not lightweight polylines.
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    ' A cancelled prompt leaves a status other than OK, so the loop below is
                    ' skipped and the empty transaction is still committed.
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    ' Passing Nothing clears the pickfirst set once its ids are held in pPrompt,
                    ' so those objects do not stay selected after the command.
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    ' Each id is handled on its own. SetPe catches its own AutoCAD errors, so one
                    ' failing object does not stop the loop.
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' 56 is widened to a Double and becomes the DIEXT value; the counters are
                        ' updated in place.
                        SetPe(ObjId, 56, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here. The totals below are still printed,
            ' but they count SetPe calls, and the database changes remain only if the Commit above
            ' was reached.
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE56")
        End Try

        ' Each total is printed only when non-zero. Example: four picked polylines with one
        ' already tagged print "3  Pe créé(s)..." then "1  Pe modifié(s)...".
        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If

    End Sub

    ''' <summary>
    ''' Same flow with diameter 63. Diametre.ToString turns 63.0 into "63", the text used for the
    ''' article number lookup in SetPe and CreatePe.
    ''' </summary>
    <CommandMethod("SSPE63", CommandFlags.UsePickSet)>
    Public Sub CmdPe63()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        ' The licence gate comes before the editor and transaction are fetched, so an invalid
        ' licence leaves no open transaction behind.
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Started before the selection prompt, so the prompt runs while this transaction is open.
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    ' Any entity type can be picked here; the filtering happens in SetPe's
                    ' Polyline test.
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' Every selected object gets 63, replacing any DIEXT already stored on
                        ' tagged polylines.
                        SetPe(ObjId, 63, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The command name in the message tells which diameter run failed.
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE63")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 75 variant. Running it over polylines tagged by another SSPE command only rewrites
    ''' DIEXT, the type fields, tariff, article and label, and counts them as modified.
    ''' </summary>
    <CommandMethod("SSPE75", CommandFlags.UsePickSet)>
    Public Sub CmdPe75()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' The counters are shared by reference across the whole loop, so they
                        ' total over all picked objects.
                        SetPe(ObjId, 75, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' After this message the counts are still printed, since the report lines sit outside
            ' the Try.
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE75")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 90 variant. Polylines not yet tagged are created with zero start and end lengths
    ''' and UR 0, so their LTOTALE equals the computed length.
    ''' </summary>
    <CommandMethod("SSPE90", CommandFlags.UsePickSet)>
    Public Sub CmdPe90()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' 90 becomes DIEXT and, as text "90", the key for the article number.
                        SetPe(ObjId, 90, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE90")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 110 variant. With UsePickSet, preselecting polylines and then typing SSPE110 skips
    ''' the prompt entirely.
    ''' </summary>
    <CommandMethod("SSPE110", CommandFlags.UsePickSet)>
    Public Sub CmdPe110()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' The article lookup receives "110" for 110.0.
                        SetPe(ObjId, 110, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE110")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 125 variant; the steps and messages match SSPE56.
    ''' </summary>
    <CommandMethod("SSPE125", CommandFlags.UsePickSet)>
    Public Sub CmdPe125()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' 125 becomes DIEXT on new and already tagged polylines alike.
                        SetPe(ObjId, 125, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE125")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 160 variant.
    ''' </summary>
    <CommandMethod("SSPE160", CommandFlags.UsePickSet)>
    Public Sub CmdPe160()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' Each call may add one to either counter, or to neither when the object
                        ' is skipped.
                        SetPe(ObjId, 160, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE160")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    ''' <summary>
    ''' Diameter 200 variant.
    ''' </summary>
    <CommandMethod("SSPE200", CommandFlags.UsePickSet)>
    Public Sub CmdPe200()

        '.vérification validité licence logicielle
        Dim LicStatus As Selrevel.WPF.Licence.Manager.LicStatus = SylaVo.CsAcAppUtils.AcLicenceManager.LicenceStatus
        If LicStatus = Selrevel.WPF.Licence.Manager.LicStatus.LicenceNotValid Then Exit Sub

        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim acTrans As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Dim NewObjects As Integer = 0
        Dim UpdatedObjects As Integer = 0
        Try
            Using acTrans
                '.Lecture de la sélection préalable des objets
                Dim pPrompt As PromptSelectionResult = Ed.SelectImplied()

                '.Sélection des objets à l'aide d'un filtre de sélection
                If pPrompt.Status = PromptStatus.Error Then
                    Dim SelectionOption As New PromptSelectionOptions With {
                        .SingleOnly = False,
                        .MessageForAdding = vbLf & "Sélectionnez des Polylignes : "
                    }
                    pPrompt = Ed.GetSelection(SelectionOption)
                Else
                    Dim SelectionRien() As ObjectId = Nothing
                    Ed.SetImpliedSelection(SelectionRien)
                End If

                '.Si la sélection s'est bien passée
                If pPrompt.Status = PromptStatus.OK Then
                    For Each ObjId As ObjectId In pPrompt.Value.GetObjectIds
                        ' 200 becomes DIEXT and the text "200" used for the article lookup.
                        SetPe(ObjId, 200, NewObjects, UpdatedObjects)
                    Next
                End If

                '.Validation de la transaction
                acTrans.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Erreur* SSPE200")
        End Try

        If NewObjects > 0 Then
            Ed.WriteMessage(vbCrLf & NewObjects.ToString & "  Pe créé(s)...")
        End If
        If UpdatedObjects > 0 Then
            Ed.WriteMessage(vbCrLf & UpdatedObjects.ToString & "  Pe modifié(s)...")
        End If
    End Sub

    '#################################################################################################################################
    '.Création de l'objet métier
    '#################################################################################################################################
    Private Function CreatePe(Poly As Polyline, Diametre As Double, Longdepart As Double, LongFin As Double, UR As Integer) As Integer
        ' Creates the business object on one polyline: it computes the length, builds and attaches
        ' the property collection, then writes the information XDATA. It returns 1 on success, and
        ' 0 when Poly is Nothing or an AutoCAD error occurs before the increment.
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        ' Scale factor that turns drawing units into the stored length.
        Dim ScaleM As Double = CsAcFunctions.GetScaleFactor()

        Try
            If Poly IsNot Nothing Then
                '.Calcul de la longueur du tronçon
                Dim Longueur As Double = Math.Round((CsPolyline.GetLwLength(Poly) / (1000 * ScaleM)), 2)

                '.Définition des propriètés
                Dim ObjProperties As New CsObjProperties
                Dim pc As PropertiesColl
                Dim PrpColl As PropertiesColl
                ' Longueur is GetLwLength / (1000 * ScaleM) rounded to two decimals. For a
                ' 12346-unit polyline at scale 1, 12346 / 1000 = 12.346, which rounds to 12.35. A
                ' zero scale factor yields Infinity, or NaN for a zero length, instead of
                ' throwing, since the values are Doubles.
                PrpColl = ObjProperties.NewProperty(Longueur)

                ' Replaces the shared field, including the instance SetPe assigned before calling
                ' in.
                Csp = New CsSymProperties
                With Csp
                    .ObjectType = "SSTBEUPE"
                    .TypeName = "TUBE EU PE"
                    .CFC = "SS_S"
                    ' The keys set below must exist in the collection AddProperties returns. The
                    ' start, end and UR values come from the caller, and SetPe always passes 0 for
                    ' them.
                    pc = .AddProperties(PrpColl)
                    pc.Key("LDEPART").Data = Longdepart
                    pc.Key("LFIN").Data = LongFin
                    ' LTOTALE is the computed length plus both end allowances. From SetPe both are
                    ' 0, so in the example above LTOTALE is 12.35.
                    pc.Key("LTOTALE").Data = Longueur + LongFin + Longdepart
                    pc.Key("UR").Data = UR
                    pc.Key("DIEXT").Data = Diametre
                End With

                '.Affectation des propriètés à l'objet métier
                Csp.SetAt(Poly.ObjectId, pc)

                '.Lecture des propriétés de l'objet métier
                If pc.Count > 0 Then
                    ' Information XDATA is written only when the attached collection has items;
                    ' with an empty one the polyline still counts as created.
                    Dim itemInfo As New InformationItem
                    With itemInfo
                        ' The polyline's handle value ties the information record to it.
                        .Handle = Poly.ObjectId.Handle.Value
                        .AppName = "SELREVEL"
                        ' String.Empty is the default passed to the registry read of AppVersion.
                        .AppVersion = MelviBex.CsRegistreApp.GetRegUserApplication_Value("AppVersion", MelviBex.TypeRegValue.TypeString, String.Empty).ToString
                        .AppGroupe = ""
                        .AppModule = ""
                        .AppMacro = ""
                        .ObjectType = "SSTBEUPE"
                        .BlockName = ""
                        .FileName = ""
                        .NbReference = 0
                        ' The tariff is looked up by type name, and the article number by type
                        ' name plus the diameter text, e.g. "110" for 110.0.
                        .Tarif = ObjProperties.GetObjectTarif("TUBE EU PE")
                        .NoArticle = ObjProperties.GetNoArticle("TUBE EU PE", Diametre.ToString)
                        .Désignation = "TUBE EU PE"
                        .Vue = TypeView.Cote
                        ' Qte and the Prp fields read the collection by position (100 to 105,
                        ' skipping 104) rather than by key, so they depend on the item order
                        ' AddProperties produces; Qte and PrpLtotal both take item 103.
                        .Qte = pc.Item(103).Data
                        .NoTroncon = 0
                        .Longueur = 0
                        .PrpHdépart = pc.Item(100).Data
                        .PrpHfin = pc.Item(101).Data
                        .PrpLongueur = pc.Item(102).Data
                        .PrpLtotal = pc.Item(103).Data
                        .PrpDiamètre = pc.Item(105).Data.ToString
                    End With

                    '.Injection des informations dans la XDATA de l'objet
                    CsSymInformations.SetInformations(Poly.ObjectId, itemInfo)
                End If

                ' Reached only when Poly is set and nothing above threw; the function result
                ' starts at 0, so this makes it 1.
                CreatePe += 1
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' The result stays 0, so SetPe adds nothing to NewObjects for this polyline.
            ' Exceptions that are not AutoCAD runtime exceptions propagate to the caller.
            Ed.WriteMessage(vbCrLf & "*Erreur* CreatePe")
        End Try
    End Function


    ''' <summary>
    ''' Tags one object with the given diameter inside its own transaction. A lightweight polyline
    ''' that already has both properties and an information record is updated in place and counted
    ''' in UpdatedObjects. One lacking either goes to CreatePe, whose 0 or 1 is added to NewObjects.
    ''' Other entity types are committed untouched and counted nowhere.
    ''' </summary>
    Private Sub SetPe(ObjId As ObjectId, Diametre As Double, ByRef NewObjects As Integer, ByRef UpdatedObjects As Integer)
        Dim Ed As Editor = Application.DocumentManager.MdiActiveDocument.Editor
        ' Nested in the command's transaction when called from the SSPE commands, so its Commit
        ' takes effect only once the outer one commits.
        Dim Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction()

        Try
            Using Tr
                ' Opened for write so that the later property and XDATA writes can modify it.
                ' TryCast gives Nothing for non-entities, which the TypeOf test then rejects.
                Dim Entite As Entity = TryCast(Tr.GetObject(ObjId, OpenMode.ForWrite), Entity)
                ' Polyline is the lightweight polyline class, so old-style 2D/3D polylines and
                ' splines fall through to the Commit unchanged.
                If TypeOf Entite Is Polyline Then
                    Dim Poly As Polyline = Tr.GetObject(ObjId, OpenMode.ForRead)

                    Csp = New CsSymProperties
                    ' GetAt must return a collection, even an empty one, because VB's And below
                    ' evaluates pc.Count even when IsSymbol is Nothing.
                    Dim pc As PropertiesColl = Csp.GetAt(Poly.ObjectId)
                    Dim IsSymbol As InformationItem = Csp.GetSymInfos(Poly.ObjectId)
                    ' An update needs both parts. If either is missing the polyline is treated as
                    ' new, so one with properties but no information record is rebuilt by
                    ' CreatePe.
                    If pc.Count > 0 And IsSymbol IsNot Nothing Then
                        With Csp
                            .ObjectType = "SSTBEUPE"
                            .TypeName = "TUBE EU PE"
                            .CFC = "SS_S"
                            ' The three identifiers are written both to Csp and into pc, plus the
                            ' new diameter. Stored values such as LDEPART, LFIN, UR and LTOTALE
                            ' are kept as they were.
                            pc.Key("ObjectType").Data = "SSTBEUPE"
                            pc.Key("TypeName").Data = "TUBE EU PE"
                            pc.Key("CFC").Data = "SS_S"
                            pc.Key("DIEXT").Data = Diametre
                            For Each pi As PropertiesItem In pc
                                Select Case pi.Label
                                    Case "RESERVED"
                                End Select
                            Next
                        End With
                        '.Affectation des propriètés à l'objet métier
                        Csp.SetAt(Poly.ObjectId, pc)

                        '.Modifications des XDATA
                        Dim ObjProperties As New CsObjProperties

                        ' Only the type, tariff, article number and designation of the existing
                        ' record are set here; UpdateSymInformations then writes the record
                        ' together with pc.
                        With IsSymbol
                            .ObjectType = "SSTBEUPE"
                            .Tarif = ObjProperties.GetObjectTarif("TUBE EU PE")
                            .NoArticle = ObjProperties.GetNoArticle("TUBE EU PE", Diametre.ToString)
                            .Désignation = "TUBE EU PE"
                        End With

                        '.Mise à jour des XDATA, positions du libellé
                        ObjProperties.UpdateSymInformations(Poly.ObjectId, pc, IsSymbol)
                        ' The label is refreshed after the XDATA, using the type just assigned to
                        ' Csp.
                        ObjProperties.MajEtiquette(Poly.ObjectId, pc, Csp.ObjectType)

                        UpdatedObjects += 1
                    Else
                        ' Untagged polylines are created with zero start and end lengths and UR 0;
                        ' NewObjects rises by CreatePe's 0 or 1.
                        NewObjects += CreatePe(Poly, Diametre, 0.0, 0.0, 0)
                    End If
                End If
                ' Reached on every path, including skipped entities; if an exception skips this
                ' line, disposing Tr aborts it.
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Caught here so the command's loop goes on with the next id; the counters keep
            ' whatever was added before the failure.
            Ed.WriteMessage(vbCrLf & "*Erreur* CreatePe")
        End Try
    End Sub


End Class
End Namespace
