' Keeps recorded data in step with AutoCAD editing commands by listening to document and database
' events. CmdWillStart sets a flag for the command kind and clears the matching ObjectId list.
' While an edit command runs, objOpenedForMod records each polyline that has an extension
' dictionary. CmdEnded then recomputes lengths, properties and attributes of the recorded
' polylines through MajLwBoucle, or erases the collected dependency objects after ERASE. Option
' Compare Text makes the command-name matches in Select Case ignore case.
Option Compare Text

Imports SSAcShared.CsOutilsDessin
Imports LorbeNia
Imports CsAcFunctions = LorbeNia.CsAcFunctions
Imports SSAcShared.CsRayon
Imports SSAcShared.CsPolyline
Imports MelviBex
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices

Public Class CsBwModify
    ''' <summary>
    ''' bEditCommand is set for STRETCH, GRIP_STRETCH, FILLET, CHAMFER and JOIN, and bEraseCommand
    ''' for ERASE. bStretchCommand is set by SSCHSOLSTRETCH and stays set after that command ends,
    ''' so the next STRETCH unlocks layers when it ends or is cancelled.
    ''' </summary>
    Private bEditCommand, bEraseCommand, bStretchCommand As Boolean
    ''' <summary>
    ''' Polylines touched during the current edit command; cleared at the start of each edit command
    ''' and consumed in CmdEnded.
    ''' </summary>
    Private ChangedObjects As New ObjectIdCollection
    ''' <summary>
    ''' Objects to erase when ERASE ends; cleared at the start of every ERASE.
    ''' </summary>
    Private DependencyObjects As New ObjectIdCollection
    ''' <summary>
    ''' Last ObjectId seen by objOpenedForMod; it only skips repeated consecutive opens of the same
    ''' object and is reset to Nothing when a command ends.
    ''' </summary>
    Private HldObjId As ObjectId

    ''' <summary>
    ''' Application name and object type that CsXrecord.IsSSobjectType checks, so MajLwBoucle
    ''' updates only polylines tagged with this pair.
    ''' </summary>
    Private Const SS_PROP_APPNAME As String = "SELREVEL"
    Private Const SS_PROP_OBJTYPE As String = "SSBwSol" ' 30/01/2012

    Sub New()

    End Sub

    Public Sub AddAppEvents(ByVal doc As Document)
        ' A Nothing argument falls back to the active document, and handlers go on that document's
        ' own database.
        If doc Is Nothing Then doc = Core.Application.DocumentManager.MdiActiveDocument
        AddHandler doc.Database.ObjectOpenedForModify, AddressOf objOpenedForMod
        AddHandler doc.CommandWillStart, AddressOf CmdWillStart
        AddHandler doc.CommandEnded, AddressOf CmdEnded
        AddHandler doc.CommandCancelled, AddressOf CmdCancelled
        bEditCommand = False : bEraseCommand = False : bStretchCommand = False
    End Sub
    ''' <summary>
    ''' Handlers are removed from the working database and the active document, so this must run
    ''' while the document given to AddAppEvents is active.
    ''' </summary>
    Public Sub RemoveEvents()
        Dim AcDb As Database
        Dim Doc As Document
        AcDb = HostApplicationServices.WorkingDatabase
        Doc = Core.Application.DocumentManager.MdiActiveDocument
        RemoveHandler AcDb.ObjectOpenedForModify, AddressOf objOpenedForMod
        RemoveHandler Doc.CommandEnded, AddressOf CmdEnded
        RemoveHandler Doc.CommandWillStart, AddressOf CmdWillStart
        RemoveHandler Doc.CommandCancelled, AddressOf CmdCancelled
        bEditCommand = False : bEraseCommand = False
    End Sub
    ''' <summary>
    ''' Does nothing unless an edit command is running. An AutoCAD runtime exception while
    ''' inspecting the object is swallowed, and that object is then not recorded.
    ''' </summary>
    Public Sub objOpenedForMod(ByVal o As Object, ByVal e As ObjectEventArgs)
        ' Cmd Editing on Poly with Qty and Prices
        If bEditCommand Then
            Try
                ' We make sure that the opened object's Id is not the same as the HldObjId.
                ' This is to avoid infinite loops as a result of storing the opened object's 
                ' Id into the HldObjId variable.
                If Not (e.DBObject.ObjectId.Equals(HldObjId)) Then
                    If TypeOf e.DBObject Is Polyline Then
                        If e.DBObject.ExtensionDictionary.IsValid Then
                            ' ObjectId of Polys Belonging to Object Qty + Price
                            ChangedObjects.Add(e.DBObject.ObjectId)
                        End If
                    End If
                    HldObjId = e.DBObject.ObjectId
                End If
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
            End Try
        End If
    End Sub

    Public Sub CmdCancelled(ByVal o As Object, ByVal e As CommandEventArgs)
        If e.GlobalCommandName = "STRETCH" Then
            If bStretchCommand Then
                ' Unlock Layer 
                CsLayerLock.LayersUnLock()
            End If
        End If
        ' All three flags are cleared, so objects gathered during a cancelled command are not
        ' processed.
        bEditCommand = False : bEraseCommand = False : bStretchCommand = False
    End Sub

    Public Sub CmdWillStart(ByVal o As Object, ByVal e As CommandEventArgs)
        ' If Command is an Edit Command , then Turn bEditCommand to True
        ' and Clear ChangedObjects COllection
        ' To Avoid Looping with dependencies objects qty modification
        Select Case e.GlobalCommandName
            Case "SSCHSOLSTRETCH"
                bStretchCommand = True
            Case "ERASE"
                bEraseCommand = True
                DependencyObjects.Clear()
            Case "STRETCH", "GRIP_STRETCH", "FILLET", "CHAMFER", "JOIN"
                bEditCommand = True
                ChangedObjects.Clear()
        End Select
    End Sub

    Public Sub CmdEnded(ByVal o As Object, ByVal e As CommandEventArgs)
        If e.GlobalCommandName Is Nothing Then
            bEditCommand = False : bEraseCommand = False : HldObjId = Nothing
            Exit Sub
        Else
            ' A STRETCH that follows SSCHSOLSTRETCH unlocks layers here and clears the flag.
            ' Another SSCHSOLSTRETCH keeps the flag set for the next command.
            If bStretchCommand Then ' Do this before bEdit,bErase
                bStretchCommand = False
                ' Test if repetitive ssStretch Command
                Select Case e.GlobalCommandName
                    Case "SSCHSOLSTRETCH"
                        bStretchCommand = True
                    Case "STRETCH"
                        ' Unlock Layer 
                        CsLayerLock.LayersUnLock()
                End Select
            End If
            ' bStretchCommand can still be true here only after SSCHSOLSTRETCH. In that case
            ' neither Case branch matches, and only the edit and erase flags are reset.
            If bEditCommand Or bEraseCommand Or bStretchCommand Then
                bEditCommand = False : bEraseCommand = False : HldObjId = Nothing
                Select Case e.GlobalCommandName
                    Case "ERASE"
                        If DependencyObjects.Count > 0 Then
                            ' We open the dependencies objects for eraseing
                            Dim Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
                            ' Every erase happens in one transaction. An exception skips Commit,
                            ' so disposing the transaction undoes all of them.
                            Try
                                Dim j As Integer
                                For j = 0 To DependencyObjects.Count - 1
                                    If DependencyObjects(j).IsValid And Not DependencyObjects(j).IsErased Then
                                        Dim obj As Entity = Tr.GetObject(DependencyObjects(j), OpenMode.ForWrite, False)
                                        obj.Erase()
                                    End If
                                Next
                                Tr.Commit()
                            Finally
                                If Tr IsNot Nothing Then Tr.Dispose()
                            End Try
                        End If
                    Case "STRETCH", "GRIP_STRETCH", "FILLET", "CHAMFER", "JOIN"
                        If ChangedObjects.Count > 0 Then
                            MajLwBoucle(ChangedObjects, True)
                        End If
                End Select
            End If
        End If
    End Sub

    Public Sub CmdSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Uses one transaction for the whole collection. For each valid, unerased, tagged polyline it
    ''' writes its properties, then updates dependent attributes and the information record only
    ''' when SetAt succeeds.
    ''' </summary>
    Public Sub MajLwBoucle(ByVal ObjIdColl As ObjectIdCollection, ByVal WriteMessage As Boolean)
        Dim Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            Dim SsBw As DBObject
            Dim j As Integer
            For j = 0 To ObjIdColl.Count - 1
                Dim Id As ObjectId = ObjIdColl(j)
                If Id.IsValid And Not Id.IsErased Then
                    SsBw = Tr.GetObject(Id, OpenMode.ForRead)
                    If TypeOf SsBw Is Polyline Then
                        If SsBw.ExtensionDictionary.IsValid Then ' Controle Présence des Prix et Qtés
                            ' Polylines with an extension dictionary but without the SELREVEL /
                            ' SSBwSol type are left unchanged.
                            If CsXrecord.IsSSobjectType(ObjIdColl(j), SS_PROP_APPNAME, SS_PROP_OBJTYPE, "") Then ' 30/01/2012
                                Dim Datas As New CsXrdVariable

                                Dim scale As Double = CsAcFunctions.GetScaleFactor()
                                ' Calcul du Nouveau Métré Linéaire
                                Dim dNewValue As Double = Math.Round(CsPolyline.GetLwLength(ObjIdColl(j)) / (1000 * scale), 2)
                                Dim Prp As New CsSymProperties
                                Dim Pc As PropertiesColl

                                Pc = Prp.GetAt(ObjIdColl(j))
                                Dim dLdep As Double = Pc("LDEPART").Data
                                Dim dLfin As Double = Pc("LFIN").Data
                                ' Math.Round without a mode rounds exact halves to the even digit,
                                ' so a total of 12.5 gives 12.
                                Pc("LTOTALE").Data = Math.Round(dNewValue + dLdep + dLfin, 0)
                                Pc("LHORIZONTAL").Data = Math.Round(dNewValue, 1)
                                Pc("LONG_ZI").Data = 0
                                Pc("LONG_ZE").Data = 0 ' 18/05/10
                                If Prp.SetAt(ObjIdColl(j), Pc) Then
                                    If CsBlockAttribute.MajAttrDependency(ObjIdColl(j), "") Then
                                        Dim Info As InformationItem
                                        Info = CsSymInformations.GetXrdInformations(ObjIdColl(j))
                                        If Info IsNot Nothing Then
                                            ' The quantity uses the same total as LTOTALE, which
                                            ' keeps the information record equal to the property
                                            ' set.
                                            Info.Qte = Math.Round(dNewValue + dLdep + dLfin, 0)
                                            Info.PrpLtotal = Info.Qte
                                            CsSymInformations.SetInformations(ObjIdColl(j), Info)
                                        End If
                                        If WriteMessage Then Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Nouvelle Longueur = " & dNewValue.ToString)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions abort. Any other exception leaves the transaction
            ' uncommitted until Dispose.
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then Tr.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the entity's color onto each valid, unerased dependency it has. It returns True when
    ''' nothing needed changing too, and False only on an AutoCAD runtime exception.
    ''' </summary>
    Public Function MajPropDependency(ByVal ObjId As ObjectId) As Boolean
        Dim Tr As Transaction = HostApplicationServices.WorkingDatabase.TransactionManager.StartTransaction
        Try
            ' Objects that are erased, effectively erased or invalid are skipped, yet the function
            ' still commits and returns True.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim alx As New ArrayList
                If CsXrecord.GetXrdProperty(ObjId).Count > 0 Then
                    Dim Coll As New ArrayList
                    Dim Depl As New CsSymDependency
                    Coll = Depl.GetDependency(ObjId)
                    If Coll.Count > 0 Then ' We got a Hatch Object Id
                        Dim i As Integer
                        For i = 0 To Coll.Count - 1
                            Dim oId As ObjectId
                            oId = CType(Coll(i), ObjectId)
                            If oId.IsValid And Not oId.IsErased Then
                                Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                                CType(Tr.GetObject(oId, OpenMode.ForWrite, False), Entity).Color = Ent.Color
                            End If
                        Next
                    End If
                End If
            End If
            Tr.Commit()
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return False
        Finally
            If Tr IsNot Nothing Then Tr.Dispose()
        End Try
    End Function

    Public Sub SaveFilletRad()

    End Sub
End Class
