' Ties the add-in into AutoCAD's load cycle. Initialize creates the licence manager, subscribes to
' document-collection events, wires per-document database and command events, and loads the shared
' OLE DB data, symbol and catalogue servers. While the user edits, database events record the ids
' of polylines, splines and multileaders that copy-like commands append or that grip, stretch,
' fillet and chamfer commands modify. CmdWillStart clears these shared collections, and CmdEnded
' passes them to SetObjAppended or SetObjModified, which re-link label dependencies or recompute
' lengths. The class also exposes commands that start polylines, open client and catalogue
' dialogs, and read or write named variables; most of them are gated by the licence check. Option
' Compare Text makes every =, <> and string Select Case in this file case-insensitive, so
' command-name matches ignore case.
Option Compare Text
#Region " Imports "
Imports LorbeNia
Imports MelviBex
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.GraphicsInterface
Imports Autodesk.AutoCAD.Windows
Imports System.Collections
#End Region

Namespace SSAcApp
    ''' <summary>
    ''' Classe de l'application
    ''' </summary>
    Public Class CsApplication
        Implements IExtensionApplication

        ''' <summary> String de conversion</summary>
        Private IdLanguage As SSLanguage
        ''' <summary> Structures du fichier layers.</summary>
        Private LyItem As LayerItem
        ''' <summary> Tableau des structures du fichier layers.</summary>
        Private LayerArray As New ArrayList

        ''' <summary> Tableau contenant les types d'objets gérés.</summary>
        Private ArrObjTypes As ArrayList

        ''' <summary>
        ''' Set from the global command name in CmdWillStart and from CommandInProgress in
        ''' ObjectAppended, and reset to an empty string at the end of CmdEnded.
        ''' </summary>
        Public Shared CurCommand As String
        Public Shared HldOsmode As Integer

        ''' <summary>
        ''' SSPOLYOBJET sets this flag just before it queues _PLINE, so CmdEnded can tell a PLINE it
        ''' launched from one the user typed; the flag is cleared only when a PLINE ends while it is
        ''' set.
        ''' </summary>
        Private Shared myCommandStarted As Boolean = False
        ''' <summary>
        ''' Reset to ObjectId.Null whenever another document is activated.
        ''' </summary>
        Public Shared MleaderObjId As ObjectId

        ' déclarations des propriétés
        ''' <summary> Propriétés des Polylines / LWpolylines. </summary>
        Private PrpStrc As Propreties
        ''' <summary> Tableau des propriétés des Polylines / LWpolylines </summary>
        Private PrpArray As New ArrayList
        ''' <summary> Palette de propriétés des Polylines / LWpolylines. </summary>
        Private AcPs As PaletteSet
        ''' <summary> Fenetre .net des propriétés des Polylines / LWpolylines. </summary>
        Private MfCtl As MFProperties
        ''' <summary> Nom du document courant . </summary>
        Private CurDoc As String
        ''' <summary>
        ''' Raised by ObjModified when any layer table record changes. CmdEnded consumes it to
        ''' refresh the layer list once per command, and DocumentActivated clears it.
        ''' </summary>
        Public Shared LayerModified As Boolean

        Public Shared cInfos As InformationItem
        ''' <summary>
        ''' Ids appended during COPY, MIRROR or PASTECLIP, kept without duplicates. There is one
        ''' shared list for all documents, so it is cleared at command start, at command end and on
        ''' document activation.
        ''' </summary>
        Public Shared AppendedObjIds As New ObjectIdCollection
        ''' <summary>
        ''' Ids of polylines and splines modified since the current command started, kept without
        ''' duplicates and cleared at the same points as AppendedObjIds.
        ''' </summary>
        Public Shared ModifiedObjIds As New ObjectIdCollection
        Public Shared WithEvents ObjCFProperties As CFObjProperties

        ''' <summary> Instance de la fenetre CFClient.</summary>
        Private WithEvents ObjClient As PeltaNia.CFClient
        ''' <summary> Instance de la fenetre CFCatalogue.</summary>
        Private WithEvents ObjCatalogue As ObnoTia.CFCatalogue
        ''' <summary> Instance de la classe de communication entre la classe des Pinsert et la classe CFInsertSym.</summary>
        Public Shared WithEvents ObjCsInsertSym As CsInsertSymbole

        ''' <summary>
        ''' Each server is fetched once from its shared instance in InitDatas and kept for the
        ''' session; the DataLoad handlers below relay their progress messages to the command line.
        ''' </summary>
        Friend Shared WithEvents ObjDatasServer As TelreNex.CsDatasOleDbServer
        Friend Shared WithEvents ObjAcDatasServer As TelreNex.CsAcDatasOleDbServer
        Friend Shared WithEvents ObjPinsertServer As TelreNex.CsPinsertOleDbServer
        Friend Shared WithEvents ObjCatalogueServer As TelreNex.CsCatalogueOleDbServer

        ''' <summary>
        ''' Created in Initialize; most commands check IsValidLicence before doing anything else.
        ''' </summary>
        Friend Shared AcLicence As DorriRia.CsLicenceManager
        ''' <summary>
        ''' Assigned only when InitDatas actually loads the matching server on that call.
        ''' </summary>
        Friend Shared CnData As OleDb.OleDbConnection
        Friend Shared CnCatalogue As OleDb.OleDbConnection
        Friend Shared m_Tarif As String

        ''' <summary>
        ''' The active document at load time raises no DocumentCreated event, so its handlers are
        ''' wired here explicitly; documents opened later get theirs through DocumentCreated. The
        ''' editor is taken from MdiActiveDocument, so an active document is expected at load.
        ''' </summary>
        Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim LcVers As System.Version = Application.Version

            LcEd.WriteMessage(vbCrLf & "SELREVEL.NET for Autocad Copyright © 2002-2024 SELRILIN SA")
            LcEd.WriteMessage(" (Version " & LcVers.Major.ToString & "." & LcVers.Minor.ToString & ")")

            ' Only AutoCAD runtime exceptions are caught here. InitDatas reports its own failures
            ' and returns False, and its return value is not checked.
            Try
                AcLicence = New DorriRia.CsLicenceManager(False, False)
                AddHandler Application.DocumentManager.DocumentCreated, AddressOf DocumentCreated
                AddHandler Application.DocumentManager.DocumentToBeDestroyed, AddressOf DocumentToBeDestroyed
                AddHandler Application.DocumentManager.DocumentDestroyed, AddressOf DocumentDestroyed
                AddHandler Application.DocumentManager.DocumentActivated, AddressOf DocumentActivated

                ObjCsInsertSym = New CsInsertSymbole
                ObjCsInsertSym.AddAppEvents(Application.DocumentManager.MdiActiveDocument)
                InitDatas()
                ArrObjTypes = CsSymObjectsTypes.GetTypesObjects()
                AddAppEvents(Application.DocumentManager.MdiActiveDocument)

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                LcEd.WriteMessage(vbCrLf & "SELREVEL.NET Initialize Modul Error")
                MessageBox.Show("Erreur lors de l'initialisation du module SELREVEL.NET" & vbCrLf & ex.Message, "Initalise le module SELREVEL.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

        End Sub

        ''' <summary>
        ''' A Nothing document falls back to the active one. Each call adds the handlers again, so
        ''' wiring the same document twice makes every event fire twice.
        ''' </summary>
        Private Sub AddAppEvents(ByVal doc As Document)
            Dim acCurDb As Database
            If doc Is Nothing Then
                doc = Application.DocumentManager.MdiActiveDocument
            End If
            acCurDb = doc.Database
            AddHandler acCurDb.ObjectAppended, AddressOf ObjectAppended
            AddHandler acCurDb.ObjectOpenedForModify, AddressOf ObjOpenedForMod
            AddHandler acCurDb.ObjectModified, AddressOf ObjModified
            AddHandler doc.CommandWillStart, AddressOf CmdWillStart
            AddHandler doc.CommandEnded, AddressOf CmdEnded
            AddHandler doc.CommandCancelled, AddressOf CmdCancelled
            AddHandler doc.UnknownCommand, AddressOf CmdUnknownCommand
            AddHandler doc.LispWillStart, AddressOf CmdLispWillStart
            AddHandler doc.LispEnded, AddressOf CmdLispEnded
            AddHandler doc.LispCancelled, AddressOf CmdLispCancelled
        End Sub

        Private Sub SelectionAdded(ByVal sender As Object, ByVal e As SelectionAddedEventArgs)
            Return
        End Sub

        ''' <summary>
        ''' Reads CommandInProgress from the active document, not from the sender's database. Only
        ''' copy-like commands are tracked: a COPY of one polyline and one line appends two objects,
        ''' but only the polyline id is recorded.
        ''' </summary>
        Private Sub ObjectAppended(ByVal sender As Object, ByVal e As ObjectEventArgs)
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            CurCommand = Application.DocumentManager.MdiActiveDocument.CommandInProgress
            Select Case CurCommand
                Case "COPY", "MIRROR", "PASTECLIP"
                    If TypeOf (e.DBObject) Is MLeader _
                        Or TypeOf (e.DBObject) Is Polyline _
                        Or TypeOf (e.DBObject) Is Spline _
                    Then
                        ' The Contains check keeps the list duplicate-free when the same object is
                        ' reported more than once.
                        If Not AppendedObjIds.Contains(e.DBObject.ObjectId) Then
                            AppendedObjIds.Add(e.DBObject.ObjectId)
                        End If
                    End If
            End Select
        End Sub

        Private Sub ObjOpenedForMod(ByVal sender As Object, ByVal e As ObjectEventArgs)

        End Sub

        ''' <summary>
        ''' Records modifications regardless of the command running. Because CmdWillStart clears the
        ''' list, only changes made during the current command reach CmdEnded. Unlike
        ''' ObjectAppended, multileaders are not recorded here.
        ''' </summary>
        Private Sub ObjModified(ByVal sender As Object, ByVal e As ObjectEventArgs)
            If TypeOf (e.DBObject) Is LayerTableRecord Then
                LayerModified = True
            End If
            If TypeOf (e.DBObject) Is Entity Then
                If TypeOf (e.DBObject) Is Polyline _
                    Or TypeOf (e.DBObject) Is Spline _
                Then
                    If Not ModifiedObjIds.Contains(e.DBObject.ObjectId) Then
                        ModifiedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Points the symbol-insertion window at the newly active document's window handle, then
        ''' drops all pending tracking, because the collections are shared across documents. AutoCAD
        ''' runtime exceptions are swallowed.
        ''' </summary>
        Private Sub DocumentActivated(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
            Try
                If Application.DocumentManager.MdiActiveDocument IsNot Nothing Then
                    If Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then
                        With CsInsertSymbole.ObjCFInsertSym
                            .HandleDoc = Application.DocumentManager.MdiActiveDocument.Window.Handle
                        End With
                    End If
                End If
                LayerModified = False
                AppendedObjIds.Clear()
                ModifiedObjIds.Clear()
                MleaderObjId = ObjectId.Null
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
            End Try
        End Sub

        ''' <summary>
        ''' Wires both the symbol-insertion events and this class's events for the new document,
        ''' creating the insertion helper if Initialize did not. It also re-enables the insertion
        ''' window's tab whenever at least one document exists.
        ''' </summary>
        Private Sub DocumentCreated(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
            If ObjCsInsertSym Is Nothing Then
                ObjCsInsertSym = New CsInsertSymbole
            End If
            ObjCsInsertSym.AddAppEvents(e.Document)
            Dim DocCol As DocumentCollection = CType(sender, DocumentCollection)
            If DocCol.Count > 0 Then
                If Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then
                    CsInsertSymbole.ObjCFInsertSym.TabEnabled = True
                End If
            End If
            AddAppEvents(e.Document)
        End Sub

        ''' <summary>
        ''' The collection still counts the closing document at this point, so a Count of 1 means
        ''' the last drawing is closing and the insertion tab is disabled.
        ''' </summary>
        Private Sub DocumentToBeDestroyed(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
            Dim DocCol As DocumentCollection = CType(sender, DocumentCollection)
            Try
                If DocCol.Count = 1 Then
                    If Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then
                        CsInsertSymbole.ObjCFInsertSym.TabEnabled = False
                    End If
                End If
            Catch ex As System.Exception
            End Try
        End Sub

        Private Sub DocumentDestroyed(ByVal sender As Object, ByVal e As DocumentDestroyedEventArgs)

        End Sub

        Private Sub CmdCancelled(ByVal sender As Object, ByVal e As CommandEventArgs)

        End Sub

        ''' <summary>
        ''' Clearing both lists here ensures that only objects touched by the command now starting
        ''' are handed on when it ends.
        ''' </summary>
        Private Sub CmdWillStart(ByVal sender As Object, ByVal e As CommandEventArgs)

            CurCommand = e.GlobalCommandName
            ModifiedObjIds.Clear()
            AppendedObjIds.Clear()
            Select Case e.GlobalCommandName
                Case "GRIP_POPUP", "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", "STRETCH", "FILLET", "CHAMFER"
                Case "COPY", "MIRROR", "PASTECLIP"
            End Select

        End Sub

        ''' <summary>
        ''' The layer refresh is skipped for CLOSE. The ?. operator skips it silently if the
        ''' insertion helper does not exist, and the flag is then still cleared.
        ''' </summary>
        Private Sub CmdEnded(ByVal sender As Object, ByVal e As CommandEventArgs)
            If e.GlobalCommandName <> "CLOSE" Then
                If LayerModified Then
                    ObjCsInsertSym?.SetLstLayers()
                    LayerModified = False
                End If
            End If
            ' Grip edits, stretch, fillet and chamfer send modified ids to SetObjModified; copy,
            ' mirror and paste send appended ids to SetObjAppended. In both cases the list is
            ' cleared afterwards, whether or not anything was processed.
            Select Case e.GlobalCommandName
                Case "GRIP_POPUP", "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", "STRETCH", "FILLET", "CHAMFER"
                    If ModifiedObjIds.Count > 0 Then
                        Debug.WriteLine("CsApplication > CmdEnded > : " & e.GlobalCommandName)
                        SetObjModified(ModifiedObjIds)

                    End If
                    ModifiedObjIds.Clear()
                Case "COPY", "MIRROR", "PASTECLIP"
                    If AppendedObjIds.Count > 0 Then
                        SetObjAppended(AppendedObjIds)
                    End If
                    AppendedObjIds.Clear()
            End Select
            CurCommand = ""

            ' On sort si commande non lancée de la palette
            If myCommandStarted Then

                ' When the PLINE queued by SSPOLYOBJET ends, SelectLast picks the last created
                ' entity, and its id is reported only if exactly one object is returned. If
                ' another command ends first, the flag stays set.
                If e.GlobalCommandName.ToUpper() = "PLINE" Then

                    Dim acDoc As Document = Application.DocumentManager.MdiActiveDocument
                    Dim psr As PromptSelectionResult = acDoc.Editor.SelectLast()
                    If Not psr.Value Is Nothing Then
                        If psr.Value.Count = 1 Then
                            acDoc.Editor.WriteMessage(vbCrLf + "Polyline entity is: " _
                                                    + psr.Value(0).ObjectId.ToString())

                        End If
                    End If
                    myCommandStarted = False
                End If
            End If
        End Sub

        Private Sub CmdUnknownCommand(ByVal sender As Object, ByVal e As UnknownCommandEventArgs)

        End Sub

        Private Sub CmdLispWillStart(ByVal sender As Object, ByVal e As LispWillStartEventArgs)


        End Sub

        Private Sub CmdLispEnded(ByVal sender As Object, ByVal e As EventArgs)


        End Sub

        Private Sub CmdLispCancelled(ByVal sender As Object, ByVal e As EventArgs)


        End Sub


        ''' <summary>
        ''' Each of the four servers is fetched once and filled only when its database is valid and
        ''' not yet loaded, so repeated calls do not reload data. The function returns True only if
        ''' no exception occurs; otherwise it reports the error to the user and returns False.
        ''' </summary>
        Public Shared Function InitDatas() As Boolean
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim RetVal As Boolean

            Try
                ' on traite les datas
                LcEd.WriteMessage(vbCrLf & "Chargement des datas...")
                ' VB's And evaluates both operands, so DataBaseIsValid and DataLoaded are both
                ' read on every call.
                If ObjDatasServer Is Nothing Then ObjDatasServer = TelreNex.CsDatasOleDbServer.SharedDatasServer
                If ObjDatasServer.DataBaseIsValid And Not ObjDatasServer.DataLoaded Then
                    With ObjDatasServer
                        .FillDatas(True, False)
                        CnData = .Connection
                    End With
                End If

                ' les datas manager
                If ObjAcDatasServer Is Nothing Then ObjAcDatasServer = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
                If ObjAcDatasServer.DataBaseIsValid And Not ObjAcDatasServer.DatasLoaded Then
                    With ObjAcDatasServer
                        .FillAllDatas(True)
                    End With
                End If

                If ObjPinsertServer Is Nothing Then ObjPinsertServer = TelreNex.CsPinsertOleDbServer.SharedPinsertServer
                If ObjPinsertServer.DataBaseIsValid And Not ObjPinsertServer.DataLoaded Then
                    With ObjPinsertServer
                        .FillDatas(True, False)
                    End With
                End If

                LcEd.WriteMessage(vbCrLf & "Chargement des Catalogues...")
                If ObjCatalogueServer Is Nothing Then ObjCatalogueServer = TelreNex.CsCatalogueOleDbServer.SharedCatalogueServer
                ' The catalogue server is checked with CatalogueBaseIsValid instead of
                ' DataBaseIsValid, and its current tariff is captured together with the
                ' connection.
                If ObjCatalogueServer.CatalogueBaseIsValid And Not ObjCatalogueServer.DataLoaded Then
                    With ObjCatalogueServer
                        .FillDatas(True, False)
                        CnCatalogue = .Connection
                        m_Tarif = .Tarif
                    End With
                End If
                RetVal = True

            Catch ex As System.Exception
                LcEd.WriteMessage(vbCrLf & "InitDatas Error")
                MessageBox.Show("Erreur lors de l'initialisation des datas !." & vbCrLf & ex.Message, "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            If Not RetVal Then
                LcEd.WriteMessage(vbCrLf & "InitDatas Error")
                MessageBox.Show("Erreur lors de l'initialisation des datas !.", "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Return RetVal

        End Function


        ''' <summary>
        ''' DoEvents pumps pending window messages so each progress line appears on the command line
        ''' during a long load.
        ''' </summary>
        Private Shared Sub ObjDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjDatasServer.DataLoad
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

            LcEd.WriteMessage(vbCrLf & MsgLoading)
            System.Windows.Forms.Application.DoEvents()

        End Sub

        Private Shared Sub ObjAcDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            LcEd.WriteMessage(vbCrLf & MsgLoading)
            System.Windows.Forms.Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Runs without a licence check. The dialog is disposed once it closes, so each call builds
        ''' a fresh form.
        ''' </summary>
        <CommandMethod("SSAPPINFOS")> _
        Public Sub SSGetAppInfos()
            Try
                Dim ObjFrmInfos As New CFAcAppInfos
                With ObjFrmInfos
                    Application.ShowModalDialog(ObjFrmInfos)
                    .Dispose()
                End With
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Une erreur c'est produite lors de la commande SSAPPINFOS" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End Sub

        ''' <summary>
        ''' SendStringToExecute queues _PLINE to run after this command returns, with no activation,
        ''' no wrap-up and no echo; the trailing space acts as Enter. The flag set just before lets
        ''' CmdEnded recognise that PLINE.
        ''' </summary>
        <CommandMethod("SSPOLYOBJET")> _
        Public Sub CmdPolyObject()

            If AcLicence.IsValidLicence Then
                ' on demarre le comande
                myCommandStarted = True
                Dim adocx As Document = Application.DocumentManager.MdiActiveDocument
                adocx.SendStringToExecute("_PLINE ", False, False, False)
            End If
        End Sub

        ''' <summary>
        ''' Shows the dialog repeatedly. Retry re-reads the object through GetObjet before the next
        ''' display, OK or Cancel ends the loop, and any other result redisplays the dialog without
        ''' re-reading.
        ''' </summary>
        <CommandMethod("SSXRECORDLIST")> _
        Public Sub CmdXrecordList()
            If AcLicence.IsValidLicence Then
                Dim FrmXrecord As New CFXrecord
                With FrmXrecord
                    .GetObjet()
                    Do
                        Application.ShowModalDialog(FrmXrecord)
                        Select Case .DialogResult
                            Case DialogResult.Retry
                                .GetObjet()
                            Case DialogResult.OK

                        End Select
                    Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
                    FrmXrecord.Dispose()
                End With
            End If
        End Sub

        ''' <summary>
        ''' Runs without a licence check. The empty collection created at declaration is replaced by
        ''' the selection result, and nothing is shown when the selection is empty. For example,
        ''' five selected objects of which three pass IsSSobject produce the message "3".
        ''' </summary>
        <CommandMethod("SSG")> _
        Public Sub SSGetSelection()
            Dim ObjId As ObjectId
            Dim ColSelect As New ObjectIdCollection

            ' All selected objects are counted only if they carry an SELREVEL record.
            ColSelect = CsGetEntity.GetSelection("" & vbCrLf & "Sélectionnez des Objets : ")
            If ColSelect.Count > 0 Then
                Dim ObjCount As Integer = 0
                Dim Obj As Object
                For Each Obj In ColSelect
                    ObjId = CType(Obj, ObjectId)
                    If CsXrecord.IsSSobject(ObjId, "SELREVEL", Nothing, "") Then ObjCount += 1
                Next
                MessageBox.Show(ObjCount.ToString & " Objets SELREVEL sélectionnés", "Sélection")
            End If

        End Sub

        ''' <summary>
        ''' The LISP string turns command echo off, starts PLINE with the center snap applied to its
        ''' first point, and ends with princ so no return value is echoed. Chr(13) submits the whole
        ''' line.
        ''' </summary>
        <CommandMethod("SSPLCEN")> _
        Public Sub Polycentre()
            If AcLicence.IsValidLicence Then
                Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
                LcEd.WriteMessage(vbCrLf & "Polyline depuis centre ")
                Dim Scmde As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Cen"")(princ)" & Chr(13)
                Application.DocumentManager.MdiActiveDocument.SendStringToExecute(Scmde, False, True, False)
            End If
        End Sub

        ''' <summary>
        ''' Follows the same pattern as SSPLCEN, but applies the intersection snap to the first
        ''' point.
        ''' </summary>
        <CommandMethod("SSPLINT")> _
        Public Sub PolyIntersect()
            If AcLicence.IsValidLicence Then
                Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
                LcEd.WriteMessage(vbCrLf & "Polyline depuis Intersection ")
                Dim Scmde As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Int"")(princ)" & Chr(13)
                Application.DocumentManager.MdiActiveDocument.SendStringToExecute(Scmde, False, True, False)
            End If
        End Sub

        ''' <summary>
        ''' Follows the same pattern as SSPLCEN, but applies the endpoint snap to the first point.
        ''' </summary>
        <CommandMethod("SSPLENDP")> _
        Public Sub PolyEndPoint()
            If AcLicence.IsValidLicence Then
                Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
                LcEd.WriteMessage(vbCrLf & "Polyline depuis Extrémité ")
                Dim Scmde As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Endp"")(princ)" & Chr(13)
                Application.DocumentManager.MdiActiveDocument.SendStringToExecute(Scmde, False, True, False)
            End If
        End Sub

        ''' <summary>
        ''' Delegates entirely to CsPolyline after the licence check.
        ''' </summary>
        <CommandMethod("SSPLINTXY")> _
        Public Sub CmdPolyIntXY()

            If AcLicence.IsValidLicence Then
                CsPolyline.PolyIntXY()
            End If
        End Sub

        <CommandMethod("SSPLINTOFF")> _
        Public Sub CmdPolyIntOff()

            If AcLicence.IsValidLicence Then
                CsPolyline.PolyIntOFF()
            End If
        End Sub

        ''' <summary>
        ''' Passes True to Poly45XY. SSAXSPL45XY passes False to the same method, and that argument
        ''' is the only difference between the two commands' calls.
        ''' </summary>
        <CommandMethod("SSPL45XY")> _
        Public Sub CmdPoly45XY()
            'création d'un objet polyligne
            If AcLicence.IsValidLicence Then
                CsPolyline.Poly45XY(True)
            End If

        End Sub

        ''' <summary>
        ''' Passes True to Poly45OFF; SSAXSPL45OFF passes False to the same method.
        ''' </summary>
        <CommandMethod("SSPL45OFF")> _
        Public Sub CmdPoly45Off()
            If AcLicence.IsValidLicence Then
                CsPolyline.Poly45OFF(True)
            End If

        End Sub

        ''' <summary>
        ''' Uses the ObjectId returned by Poly45XY and passes it straight to SetPolyAxe.
        ''' </summary>
        <CommandMethod("SSAXPL45XY")> _
        Public Sub CmdAxPoly45XY()
            'création d'un objet polyligne
            If AcLicence.IsValidLicence Then
                Dim ObjId As ObjectId = CsPolyline.Poly45XY(True)
                CsPolyline.SetPolyAxe(ObjId)
            End If
        End Sub

        <CommandMethod("SSAXPL45OFF")> _
        Public Sub CmdAxPoly45Off()
            If AcLicence.IsValidLicence Then
                Dim ObjId As ObjectId = CsPolyline.Poly45OFF(True)
                CsPolyline.SetPolyAxe(ObjId)
            End If
        End Sub

        ''' <summary>
        ''' Identical to SSAXPL45XY except that False is passed to Poly45XY.
        ''' </summary>
        <CommandMethod("SSAXSPL45XY")> _
        Public Sub CmdAxsPoly45XY()
            'création d'un objet polyligne
            If AcLicence.IsValidLicence Then
                Dim ObjId As ObjectId = CsPolyline.Poly45XY(False)
                CsPolyline.SetPolyAxe(ObjId)
            End If
        End Sub

        <CommandMethod("SSAXSPL45OFF")> _
        Public Sub CmdAxsPoly45Off()
            If AcLicence.IsValidLicence Then
                Dim ObjId As ObjectId = CsPolyline.Poly45OFF(False)
                CsPolyline.SetPolyAxe(ObjId)
            End If
        End Sub

        ''' <summary>
        ''' The form instance is reused while it exists. The Closed handler, attached once at
        ''' creation, sets the field to Nothing so the next call builds a new form. The dataset is
        ''' reassigned on every display, and because the field is WithEvents, DataUpdated follows
        ''' whichever instance the field holds.
        ''' </summary>
        <CommandMethod("SSCLIENT")> _
        Public Sub CmdClient()
            If AcLicence.IsValidLicence Then
                If ObjClient Is Nothing Then
                    ObjClient = New PeltaNia.CFClient
                    AddHandler ObjClient.Closed, AddressOf CFClient_Closed
                End If
                With ObjClient
                    .FormShowMode = frmShowMode.ShowModal
                    .DataSet_Datas = ObjDatasServer.DataSetDatas
                    .StartPosition = FormStartPosition.WindowsDefaultLocation
                End With
                Application.ShowModalDialog(ObjClient)
            End If
        End Sub

        Private Sub CFClient_Closed(ByVal sender As Object, ByVal e As EventArgs)
            ObjClient = Nothing
        End Sub

        ''' <summary>
        ''' Merges the form's changes into the shared dataset, writes them through UpdatesComDatas,
        ''' and copies the resulting error flag and added, deleted and modified counts back into the
        ''' event args for the form to read. Only AutoCAD runtime exceptions are caught.
        ''' </summary>
        Private Sub ObjClient_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjClient.DataUpdated
            Try
                ObjDatasServer.DataSetDatas.Merge(e.DataSetChange)
                Dim UpdateEndStatus As TelreNex.UpdateDataEndStatus = ObjDatasServer.UpdatesComDatas
                If UpdateEndStatus.UpdateError Then
                    e.UpdateError = True
                Else
                    e.UpdateError = False
                End If
                e.DatasAdded = UpdateEndStatus.DatasAdded
                e.DatasDeleted = UpdateEndStatus.DatasDeleted
                e.DatasModified = UpdateEndStatus.DatasModified

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de l'enregistrement des Clients !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        ''' <summary>
        ''' Runs without a licence check. It reuses the catalogue form until its Closed handler sets
        ''' the field to Nothing, and refreshes the dataset and tariff before each display.
        ''' </summary>
        <CommandMethod("SSCATALOGUE")> _
        Public Sub CmdCatalogue()
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            LcEd.WriteMessage(vbCrLf & "Chargement des Catalogues...")

            If ObjCatalogue Is Nothing Then
                ObjCatalogue = New ObnoTia.CFCatalogue
                AddHandler ObjCatalogue.Closed, AddressOf Catalogue_Closed
            End If
            With ObjCatalogue
                .FormShowMode = frmShowMode.ShowModal
                .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                .Tarif = ObjCatalogueServer.Tarif
                .StartPosition = FormStartPosition.CenterParent
            End With
            Application.ShowModalDialog(ObjCatalogue)
        End Sub

        ''' <summary>
        ''' Has the same body as SSCATALOGUE and shares the same form instance.
        ''' </summary>
        <CommandMethod("SSGESTARTICLE")> _
        Public Sub CmdGetArticle()
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            LcEd.WriteMessage(vbCrLf & "Chargement des Catalogues...")

            If ObjCatalogue Is Nothing Then

                ObjCatalogue = New ObnoTia.CFCatalogue
                AddHandler ObjCatalogue.Closed, AddressOf Catalogue_Closed
            End If
            With ObjCatalogue
                .FormShowMode = frmShowMode.ShowModal
                .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                .Tarif = ObjCatalogueServer.Tarif
                .StartPosition = FormStartPosition.CenterParent
            End With
            Application.ShowModalDialog(ObjCatalogue)
        End Sub

        Private Sub Catalogue_Closed(ByVal sender As Object, ByVal e As EventArgs)
            ObjCatalogue = Nothing
        End Sub

        ''' <summary>
        ''' When the form asks for another tariff, the server reloads with e.TarifName. The form
        ''' receives the new dataset and tariff only if FillDatas reports success; otherwise it
        ''' keeps its current data.
        ''' </summary>
        Private Sub ObjCatalogue_LoadCatalogue(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs) Handles ObjCatalogue.LoadCatalogue
            Dim ObjFrm As Form = CType(sender, Form)
            Dim BlnLoad As Boolean
            BlnLoad = ObjCatalogueServer.FillDatas(e.TarifName, False, False)
            If BlnLoad Then
                With ObjCatalogue
                    .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                    .Tarif = ObjCatalogueServer.Tarif
                End With
            End If
        End Sub

        ''' <summary>
        ''' Follows the same merge, write and report-back sequence as the client handler, using
        ''' UpdateCatalogue on the catalogue server.
        ''' </summary>
        Private Sub ObjCatalogue_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjCatalogue.DataUpdated
            Try
                ObjCatalogueServer.DataSetCatalogue.Merge(e.DataSetChange)
                Dim UpdateEndStatus As TelreNex.UpdateDataEndStatus = ObjCatalogueServer.UpdateCatalogue
                If UpdateEndStatus.UpdateError Then
                    e.UpdateError = True
                Else
                    e.UpdateError = False
                End If
                e.DatasAdded = UpdateEndStatus.DatasAdded
                e.DatasDeleted = UpdateEndStatus.DatasDeleted
                e.DatasModified = UpdateEndStatus.DatasModified

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

        <CommandMethod("SSNEWVAR")> _
        Public Sub ApNewVar()
            If AcLicence.IsValidLicence Then
                CsXrdVariable.NewVar()
            End If
        End Sub

        ''' <summary>
        ''' AllowSpaces False makes a space end the input. The name is upper-cased before the
        ''' lookup, a cancelled prompt exits, and the returned TypedValue's Value is printed through
        ''' a {0} format.
        ''' </summary>
        <CommandMethod("SSGETVAR")> _
        Public Sub ApGetVar()
            If AcLicence.IsValidLicence Then
                Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
                Dim LcPt As New PromptStringOptions(vbCrLf & "Nom de la Variable : ")
                Dim LcRet As PromptResult
                LcPt.AllowSpaces = False
                LcRet = LcEd.GetString(LcPt)
                If LcRet.Status = PromptStatus.OK Then
                    Dim StrName As String = LcRet.StringResult.ToUpper
                    Dim xVar As TypedValue = CsXrdVariable.GetVar(StrName)
                    LcEd.WriteMessage(String.Format("{0}", xVar.Value))
                Else
                    Exit Sub
                End If
            End If
        End Sub

        ''' <summary>
        ''' Calls SetVar with Nothing as the value and prints the Value of the TypedValue it
        ''' returns.
        ''' </summary>
        <CommandMethod("SSETVAR")> _
        Public Sub ApSetVar()
            If AcLicence.IsValidLicence Then
                Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
                Dim LcPt As New PromptStringOptions(vbCrLf & "Nom de la Variable : ")
                Dim LcRet As PromptResult
                LcPt.AllowSpaces = False
                LcRet = LcEd.GetString(LcPt)
                If LcRet.Status = PromptStatus.OK Then
                    Dim StrName As String = LcRet.StringResult.ToUpper
                    Dim xVar As TypedValue = CsXrdVariable.SetVar(StrName, Nothing)
                    LcEd.WriteMessage(String.Format("{0}", xVar.Value))
                Else
                    Exit Sub
                End If
            End If
        End Sub

        ''' <summary>
        ''' Runs without a licence check. It asks for a name and then a value, where the value
        ''' prompt allows spaces, and calls SetVar only if both prompts return OK.
        ''' </summary>
        <CommandMethod("SSINTLISP")> _
        Public Sub TestSetVar()
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim LcPt As New PromptStringOptions(vbCrLf & "Nom de la Variable : ")
            Dim LcRet As PromptResult
            LcPt.AllowSpaces = False
            LcRet = LcEd.GetString(LcPt)
            If LcRet.Status = PromptStatus.OK Then
                Dim LcPtVal As New PromptStringOptions(vbCrLf & "Nouvelle Valeur : ")
                LcPtVal.AllowSpaces = True
                Dim LcRetVal As PromptResult
                LcRetVal = LcEd.GetString(LcPtVal)
                If LcRetVal.Status = PromptStatus.OK Then
                    Dim StrName As String = LcRet.StringResult.ToUpper
                    Dim xVar As TypedValue = CsXrdVariable.SetVar(StrName, LcRetVal.StringResult)
                    LcEd.WriteMessage(String.Format("{0}", xVar.Value))

                End If
            End If

        End Sub

        Public Function SSGetFolderPath() As String
            Return CsFileFolder.GetAppPath
        End Function

        Public Function SSConvertPath(ByVal StrPath As String) As String
            Return CsFileFolder.ConvertPath(StrPath)
        End Function

        ''' <summary>
        ''' Removing "SSBWSOL" changes the shared type list, so it stays removed for every later
        ''' call; if no types remain, nothing is done. Labels are looked up among AppendedObjIds.
        ''' For example, copying a tracked polyline together with its label puts both in the list:
        ''' the filter keeps the polyline, the ETI_OBJECT label is found, and UpdateInfosObj
        ''' re-links them. Copying the polyline alone finds no label, so ClearInfosObj drops the
        ''' copy's dependencies.
        ''' </summary>
        Public Sub SetObjAppended(ByVal ObjIds As ObjectIdCollection)
            ' On verifie si les objets ajoutés ont été insérés par Pinsert
            ' S'ils le sont ils ne sont plus à gérer 
            Debug.WriteLine("ArrObjTypes.Count : " & ArrObjTypes.Count.ToString)
            If ArrObjTypes.Contains("SSBWSOL") Then ArrObjTypes.Remove("SSBWSOL")
            If ArrObjTypes.Count > 0 Then
                Debug.WriteLine("ArrObjTypes.Count : " & ArrObjTypes.Count.ToString)
                ' An upper bound of Count - 1 gives an array of exactly Count elements, so CopyTo
                ' fills it completely.
                Dim StrTypes(ArrObjTypes.Count - 1) As String
                ArrObjTypes.CopyTo(StrTypes)
                ' Keeps only ids whose "SS_SYM_XRECORD" record names one of the listed types.
                Dim FilterObjAppended As ObjectIdCollection = CsSymInformations.FilterObjectType(ObjIds, "SS_SYM_XRECORD", StrTypes)
                Debug.WriteLine("FilterObjModified.Count : " & FilterObjAppended.Count.ToString)
                If FilterObjAppended.Count > 0 Then
                    Dim TypeEti(0) As SSEtiType
                    TypeEti(0) = SSEtiType.ETI_OBJECT
                    Dim EtiColl As SSObjectColl = GetFilterEti(AppendedObjIds, TypeEti)
                    If EtiColl.Count = 0 Then
                        ClearInfosObj(FilterObjAppended)
                    Else
                        UpdateInfosObj(FilterObjAppended, EtiColl)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Opens each valid, non-erased id read-only in one transaction and keeps multileaders
        ''' whose CsEtiInformations loads and whose EtiType appears in EtiTypes. One item is added
        ''' for each matching entry, so a repeated type would add the same leader twice. A runtime
        ''' exception aborts the transaction and returns whatever was collected up to that point.
        ''' </summary>
        Private Function GetFilterEti(ByVal ObjIds As ObjectIdCollection, ByVal EtiTypes() As SSEtiType) As SSObjectColl
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim CurDataBase As Database = HostApplicationServices.WorkingDatabase
            Dim AcTrans As Transaction = CurDataBase.TransactionManager.StartTransaction
            Dim Id As ObjectId
            Dim EtiColl As New SSObjectColl

            Try
                If ObjIds IsNot Nothing Then
                    If ObjIds.Count > 0 Then
                        For Each Id In ObjIds
                            If Id.IsValid And Not Id.IsErased And Not Id.IsEffectivelyErased Then
                                Dim AcEtity As Entity
                                AcEtity = CType(AcTrans.GetObject(Id, OpenMode.ForRead, False), Entity)
                                If TypeOf AcEtity Is MLeader Then
                                    Dim EtiInfos As New CsEtiInformations
                                    If EtiInfos.GetAt(Id) Then
                                        ' La polyline est reliée à notre Etiquette
                                        Dim i As Integer
                                        For i = 0 To EtiTypes.Length - 1
                                            If EtiInfos.EtiType = EtiTypes(i) Then
                                                Dim AcItem As New SSObjectItem
                                                With AcItem
                                                    .CustomObject = EtiInfos
                                                    .ObjectId = Id
                                                    .IndexGroupe = 0
                                                End With
                                                EtiColl.Add(AcItem)
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
                ' The transaction is committed even though every object was opened for read only.
                AcTrans.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                AcTrans.Abort()
            Finally
                ' The Finally block disposes the transaction after either Commit or Abort.
                If AcTrans Is Nothing Then
                Else
                    AcTrans.Dispose()
                End If
            End Try
            Return EtiColl
        End Function

        ''' <summary>
        ''' A copied entity carries the information record of its source, including the source's
        ''' handle. For example, if the source polyline's handle is 1A0 and the copy's is 2B4, the
        ''' copy's record still says 1A0, and so does the copied label's HandleObject. The method
        ''' clears the copy's dependencies, retargets each label whose HandleObject is 1A0 to 2B4,
        ''' re-adds the dependency, and finally stamps 2B4 into the copy's record.
        ''' </summary>
        Private Sub UpdateInfosObj(ByVal ObjIds As ObjectIdCollection, ByVal EtiColl As SSObjectColl)
            Debug.WriteLine("UpdateInfosObj")
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Dim CurDataBase As Database = HostApplicationServices.WorkingDatabase
            Dim AcTrans As Transaction = CurDataBase.TransactionManager.StartTransaction
            Dim Id As ObjectId
            Dim Dependency As New CsSymDependency

            Try
                ' On force la modification des infos pour le Plineloc
                If EtiColl.Count > 0 Then
                    For Each Id In ObjIds
                        If Id.IsValid And Not Id.IsErased And Not Id.IsEffectivelyErased Then
                            Dim AcEntity As Entity
                            AcEntity = CType(AcTrans.GetObject(Id, OpenMode.ForWrite, False), Entity)
                            Dim AxsInformations As InformationItem
                            AxsInformations = CsSymInformations.GetInformations(Id)
                            ' Entities without an information record are left unchanged apart from
                            ' being opened for write.
                            If Not AxsInformations Is Nothing Then
                                ' on sauvegarde le handle  
                                Dim LgHandle As Long = AxsInformations.Handle
                                ' Pour chaque objet on supprime toutes ces dependances
                                Dependency.ClearDependency(Id)
                                Dim obj As SSObjectItem
                                For Each obj In EtiColl
                                    Dim EtiInfos As CsEtiInformations
                                    EtiInfos = CType(obj.CustomObject, CsEtiInformations)
                                    If EtiInfos.HandleObject = LgHandle Then
                                        ' On a trouvé l'etiquette , on change les infos
                                        ' pOUR LA COHERANCE DES DONNEES
                                        EtiInfos.HandleEti = obj.ObjectId.Handle.Value
                                        EtiInfos.HandleObject = Id.Handle.Value
                                        EtiInfos.SetAt(obj.ObjectId)
                                        ' on recree les dependances pour cette polyline
                                        Dependency.Add(Id, obj.ObjectId)
                                    End If
                                Next
                                ' On met à jour le handle de la polyline
                                AxsInformations.Handle = Id.Handle.Value
                                ' Writing the new handle only after the label loop matters:
                                ' matching labels depends on the old handle saved in LgHandle, and
                                ' overwriting it first would leave nothing to match.
                                CsSymInformations.SetInformations(Id, AxsInformations)
                            End If
                        End If
                    Next
                End If
                AcTrans.Commit()

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                ' Aborting rolls back everything written in the transaction for all ids, not only
                ' the one that failed.
                AcTrans.Abort()
                LcEd.WriteMessage(vbCrLf & "*Error UpdateInfosObj*")
            Finally
                If AcTrans Is Nothing Then
                Else
                    AcTrans.Dispose()
                End If
            End Try

        End Sub

        ''' <summary>
        ''' Runs without a transaction and clears dependencies for each valid, non-erased id. A
        ''' runtime exception stops the loop at that id and prints a message.
        ''' </summary>
        Private Sub ClearInfosObj(ByVal ObjIds As ObjectIdCollection)
            Debug.WriteLine("ClearInfosObj")
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor

            Dim Id As ObjectId
            Dim Dependency As New CsSymDependency

            Try
                For Each Id In ObjIds
                    If Id.IsValid And Not Id.IsErased And Not Id.IsEffectivelyErased Then
                        Dependency.ClearDependency(Id)
                    End If
                Next

            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                LcEd.WriteMessage(vbCrLf & "*Error ClearInfosObj*")
            End Try

        End Sub

        ''' <summary>
        ''' Uses the same type filter as SetObjAppended. If at least one id passes it, MajLength is
        ''' called with the whole shared ModifiedObjIds list, not the filtered set, with True as its
        ''' second argument.
        ''' </summary>
        Public Sub SetObjModified(ByVal ObjIds As ObjectIdCollection)
            Debug.WriteLine("SetObjModified : ")
            Dim LcEd As Editor = Application.DocumentManager.MdiActiveDocument.Editor
            Try
                Debug.WriteLine("SetObjModified >: ")
                If ArrObjTypes.Contains("SSBWSOL") Then ArrObjTypes.Remove("SSBWSOL")
                If ArrObjTypes.Count > 0 Then
                    Debug.WriteLine("SetObjModified >>: ")
                    Dim StrTypes(ArrObjTypes.Count - 1) As String
                    ArrObjTypes.CopyTo(StrTypes)
                    Dim FilterObjModified As ObjectIdCollection
                    FilterObjModified = CsSymInformations.FilterObjectType(ObjIds, "SS_SYM_XRECORD", StrTypes)
                    If Not FilterObjModified Is Nothing Then
                        Debug.WriteLine("SetObjModified >>>: ")
                        If FilterObjModified.Count > 0 Then
                            Debug.WriteLine("SetObjModified > MajLength : ")
                            Dim ObjProperties As New CsObjProperties
                            ObjProperties.MajLength(ModifiedObjIds, True)
                        End If
                    End If
                End If
                Debug.WriteLine("End SetObjModified : ")
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                LcEd.WriteMessage(vbCrLf & "*Error SetObjModified*")
            End Try
        End Sub

        ''' <summary>
        ''' Returns the host's VERNUM system variable as a string.
        ''' </summary>
        Private Function GetAcadVersion() As String
            Return Application.GetSystemVariable("VERNUM").ToString()
        End Function

    End Class

End Namespace
