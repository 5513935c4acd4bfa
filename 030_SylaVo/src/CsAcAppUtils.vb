' Hosts an AutoCAD extension that checks the licence on load, hooks document, database and command
' events, and loads the datas and catalogue servers through InitDatas. While a command runs,
' ObjectAppended and ObjModified record appended MLeaders and block references and modified
' entities in shared ObjectId collections; CmdWillStart and DocumentActivated empty them. CmdEnded
' then acts on what was recorded: it sets the text of a label after MLEADER, refreshes percement
' infos after grip edits, and re-links or clears percement label infos after copy-like commands.
' The licence-gated commands (calibration, elevation, new symbol drawing, nodal point, save,
' xrecord viewer, WCS reset) rely on AcLicence and the servers set up in Initialize, so Initialize
' must have run first.
Option Compare Text
#Region "Imports"
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Internal
Imports TelreNex.CsAcDatasOleDbServer
Imports LorbeNia
Imports SSAcShared.CsGetEntity
Imports SSAcShared.CsSSGrips
Imports SSAcShared.CsSymInformations
Imports SSAcShared.CsXrecord
Imports SSAcShared.CsSymProperties
Imports SSAcShared.CsEtiInformations
Imports SSAcShared.CsDynBlocks
Imports SSAcShared.CsLayers
Imports SSAcShared.CsTextSize
Imports SSAcShared.SSEtiOffset
Imports SSAcShared.SSEtiType

Imports MelviBex
Imports ZalbeTra
Imports TelreNex
Imports DorriRia
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports System.Threading
Imports System.Runtime.InteropServices

Imports System.Reflection
Imports ObnoTia
#End Region


<Assembly: ExtensionApplication(GetType(SylaVo.CsAcAppUtils))>
<Assembly: CommandClass(GetType(SylaVo.CsAcAppUtils))>
''' <summary>
''' AutoCAD creates this class through the ExtensionApplication attribute and calls Initialize once
''' on load. The CommandClass attribute exposes the CommandMethod members, and for instance command
''' methods AutoCAD makes a separate instance per document. The event handlers belong to the
''' Initialize instance, so state that both sides need is kept in Shared fields.
''' </summary>
Public Class CsAcAppUtils
    Implements IExtensionApplication

#Region " Champs "
    ''' <summary>
    ''' Created in Initialize. Every command tests IsValidLicence on it first, so a command run
    ''' after a failed construction finds it Nothing.
    ''' </summary>
    Public Shared AcLicence As CsLicenceManager
    Public Shared Last3DPoint As Point3d '
    Public Shared Last2DPoint As Point3d '
    Public Shared LastObjectId As ObjectId 'memorise dernière entite sélectionnée
    Public Shared LastAngleResult As PromptDoubleResult
    Public Shared LastAngleRotation As Double
    '
    ' Selection Added 
    Public Shared AppendedObjIds As New ObjectIdCollection
    ''' <summary>
    ''' ModifiedObjIds gets non-block entities and ModifiedBlkIds gets block references from
    ''' ObjModified. AppendedObjIds gets items from ObjectAppended. CmdWillStart and
    ''' DocumentActivated clear all three, so each command starts empty.
    ''' </summary>
    Public Shared ModifiedObjIds As New ObjectIdCollection
    ''' <summary>
    ''' UpdatePer and SetObjAppended read this after grip or copy-like commands, and UpdatePer
    ''' clears it when done.
    ''' </summary>
    Public Shared ModifiedBlkIds As New ObjectIdCollection
    'Mleader 
    Public Shared MleaderObjId As ObjectId

     ' Memorise la commande AutoCAD en cours 
    Public Shared CurProcess As String
    ''' <summary>
    ''' CurCommand holds the global name of the running command, which ObjectAppended uses to decide
    ''' what to record. CmdCancelled empties it. CurProcess is compared with SSETIQUETTE in
    ''' ObjectAppended and CmdEnded and is reset to empty there and on cancel.
    ''' </summary>
    Public Shared CurCommand As String
    ''' <summary>
    ''' SetNodal sets it True before launching POINT, and CmdEnded sets it back to False when POINT
    ''' ends. A cancelled POINT goes through CmdCancelled, which leaves it unchanged.
    ''' </summary>
    Public Shared eWait As Boolean
    Private DefSelDisplacement As String = "Tous"
    '
    ' Calibrage
    Private WithEvents ObjCalibrage As CFAwCalibrage
    ' Datas
    Friend Shared WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
    ''' <summary>
    ''' WithEvents fields: assigning the shared server instances in InitDatas attaches the DataLoad
    ''' and Progress handlers declared with Handles below.
    ''' </summary>
    Friend Shared WithEvents ObjCatalogueServer As CsCatalogueOleDbServer
    '
    Friend Shared CnData As OleDbConnection
    ''' <summary>
    ''' CnCatalogue and m_Tarif are set only by InitDatas, and only when that call actually fills
    ''' the catalogue.
    ''' </summary>
    Friend Shared CnCatalogue As OleDbConnection
    Friend Shared m_Tarif As String
    ''' <summary>
    ''' Replaced with a new instance for each percement that UpdatePer refreshes.
    ''' </summary>
    Public Shared ObjPerInfos As CsAcPercementInfos
    Public Shared ObjCFAwCalibrage As CFAwCalibrage
    Public Shared BlockPercId As ObjectId
#End Region

    ''' <summary>
    ''' The editor comes from the active document, so this runs with a drawing open. Only AutoCAD
    ''' runtime exceptions are caught below; others go back to the host.
    ''' </summary>
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Ed.WriteMessage(ControlChars.NewLine & "SSUTILS.NET for Autocad Copyright © 2002-2024 SELRILIN SA")

        Try
            AcLicence = New CsLicenceManager(False, False)
            '
            ' Evènements sur les documents
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentCreated, AddressOf DocumentCreated
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentToBeDestroyed, AddressOf DocumentToBeDestroyed
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentDestroyed, AddressOf DocumentDestroyed
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, AddressOf DocumentActivated

            ' The document that is already active existed before the DocumentCreated handler was
            ' added, so its events are hooked here directly.
            AddAppEvents(Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument)
            ' Charge les datas
            InitDatas()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ControlChars.NewLine & "*SSUtilities Initialize Modul Error*")

            MessageBox.Show("Erreur lors de l'initialisation du module SSUtilities.NET" & ControlChars.NewLine & ex.Message, "Initalise le module SSUtilities.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub

    ''' <summary>
    ''' Returns True when no AutoCAD runtime exception occurred, even if a server reports an invalid
    ''' base and nothing is filled. A repeated call skips any server that already reports its data
    ''' as loaded.
    ''' </summary>
    Friend Shared Function InitDatas() As Boolean
        Dim bReturn As Boolean
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            Ed.WriteMessage(ControlChars.NewLine & "Chargement des datas...")
            ' The shared server instance is fetched once and reused on later calls.
            If ObjAcDatasServer Is Nothing Then
                ObjAcDatasServer = CsAcDatasOleDbServer.SharedAcDatasServer
            End If

            With ObjAcDatasServer
                ' Filling happens only for a valid base that is not yet loaded. For example, a
                ' second call after a successful load does nothing here.
                If .DataBaseIsValid And Not .DatasLoaded Then
                    .FillAllDatas(True)
                End If
                'Now let's load the catalogue datas
                Ed.WriteMessage(ControlChars.NewLine & "Chargement des Catalogues...")
                If ObjCatalogueServer Is Nothing Then
                    ObjCatalogueServer = CsCatalogueOleDbServer.SharedCatalogueServer
                End If

                ' The catalogue is loaded inside the datas block but does not depend on the datas
                ' being valid.
                With ObjCatalogueServer
                    If .CatalogueBaseIsValid And Not .DataLoaded Then
                        .FillDatas(True, False)
                        CnCatalogue = .Connection
                        m_Tarif = .Tarif
                    End If
                End With
            End With
            ' Reached only if nothing threw, which lets the later check tell success from a caught
            ' failure.
            bReturn = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ControlChars.NewLine & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !." & ControlChars.NewLine & ex.Message, "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' bReturn stays False after a caught exception, so this generic message follows the
        ' detailed one shown in the Catch.
        If bReturn = False Then
            Ed.WriteMessage(ControlChars.NewLine & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !.", "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return bReturn

    End Function

#Region " Evènements datas "
    '28/07/05
    Private Shared Sub ObjAcDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad

        ' Echoes each loading message to the command line, and DoEvents lets AutoCAD repaint
        ' during the long synchronous fill.
        Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(ControlChars.NewLine & MsgLoading)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Shared Sub ObjDataServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
    End Sub
    ''' <summary>
    ''' One meter shared by all loads; each load's Start and Stop bracket its ticks.
    ''' </summary>
    Private Shared mProgress As New ProgressMeter
    ''' <summary>
    ''' Evènements Indicateur de progression
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Shared Sub ObjDataServer_Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs) Handles ObjAcDatasServer.Progress

        ' The servers end each load with a Value of 0.
        If e.InitValue Then
            mProgress.Start(e.Message)
            mProgress.SetLimit(e.Max)
        ElseIf e.Value = 0 Then
            mProgress.Stop()
        Else
            ' Each event that is neither the start nor a zero advances the meter by one step,
            ' whatever e.Value holds. For example, with Max = 3 the sequence InitValue, 1, 2, 3, 0
            ' gives Start, three ticks, then Stop.
            mProgress.MeterProgress()
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

#End Region
#Region " Evènements sur le Document Activé "
    ''' <summary>
    ''' The database handlers go to the database of doc, or of the active document when doc is
    ''' Nothing; so do the command and LISP handlers.
    ''' </summary>
    Private Sub AddAppEvents(ByVal doc As Document)
        '
        If doc Is Nothing Then doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        ' Handlers are attached per database and per document, so each drawing hooked here or
        ' through DocumentCreated reports into the same shared collections.
        Dim curDb As Database = doc.Database
        AddHandler curDb.ObjectAppended, New ObjectEventHandler(AddressOf ObjectAppended)
        AddHandler curDb.ObjectOpenedForModify, New ObjectEventHandler(AddressOf ObjOpenedForMod)
        AddHandler curDb.ObjectModified, New ObjectEventHandler(AddressOf ObjModified)
        '
        AddHandler doc.CommandWillStart, New CommandEventHandler(AddressOf CmdWillStart)
        AddHandler doc.CommandEnded, New CommandEventHandler(AddressOf CmdEnded)
        AddHandler doc.CommandCancelled, New CommandEventHandler(AddressOf CmdCancelled)
        AddHandler doc.UnknownCommand, New UnknownCommandEventHandler(AddressOf CmdUnknownCommand)
        AddHandler doc.LispWillStart, New LispWillStartEventHandler(AddressOf CmdLispWillStart)
        AddHandler doc.LispEnded, AddressOf CmdLispEnded
        AddHandler doc.LispCancelled, AddressOf CmdLispCancelled

    End Sub

#Region "CustomSelection "
    Public Sub SelectionAdded(ByVal sender As Object, ByVal e As Autodesk.AutoCAD.EditorInput.SelectionAddedEventArgs)

    End Sub

#End Region
#Region "DeltaRotation ;Obseleted"
    Public Sub PromptedForAngle(ByVal sender As Object, ByVal e As PromptDoubleResultEventArgs)

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

    End Sub
    Public Sub PromptingForAngle(ByVal sender As Object, ByVal e As PromptAngleOptionsEventArgs)

        Dim ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

    End Sub
#End Region
#Region "Objets Ajoutés"
    ''' <summary>
    ''' Records only what later steps in CmdEnded need. The Contains checks keep an id from being
    ''' stored twice when both filters below match it.
    ''' </summary>
    Private Sub ObjectAppended(o As Object, e As ObjectEventArgs)

        Dim cmd As String = CurCommand
        '
        If CurProcess = "SSETIQUETTE" Then
            ' During the label process only MLeaders count, and MleaderObjId keeps the last one
            ' appended, which CmdEnded passes to SetEtiquette.
            If TypeOf e.DBObject Is MLeader Then
                If Not AppendedObjIds.Contains(e.DBObject.ObjectId) Then
                    '
                    AppendedObjIds.Add(e.DBObject.ObjectId)
                    MleaderObjId = e.DBObject.ObjectId
                End If
            End If
        End If

        ' The command name comes from CmdWillStart, so appended objects are credited to the
        ' command that was running when they were created.
        Select Case cmd
            Case "COPY", "MIRROR", "PASTECLIP"
                ' Only MLeaders and block references are kept, which covers labels and percements;
                ' any other new entity is ignored.
                If TypeOf e.DBObject Is MLeader Or TypeOf e.DBObject Is BlockReference Then
                    If Not AppendedObjIds.Contains(e.DBObject.ObjectId) Then
                        AppendedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If

        End Select

    End Sub
    '
    'Attention a l'imbrication; Objet Modifié et nouveaux,"Objet ajouté>Modifié>Objet modifié (Bizzare)
    Public Sub ObjOpenedForMod(o As Object, e As ObjectEventArgs)

    End Sub

    ''' <summary>
    ''' Objects that are not entities, such as dictionaries and xrecords, are ignored. One entity
    ''' modified several times in a command is stored once.
    ''' </summary>
    Public Sub ObjModified(sender As Object, e As ObjectEventArgs)
        ' Objet modifié
        If TypeOf e.DBObject Is Autodesk.AutoCAD.DatabaseServices.Entity Then
            If TypeOf e.DBObject Is BlockReference Then
                If Not ModifiedBlkIds.Contains(e.DBObject.ObjectId) Then
                    ModifiedBlkIds.Add(e.DBObject.ObjectId)
                End If
            Else
                Dim Ent As Entity = CType(e.DBObject, Entity)
                If Not ModifiedObjIds.Contains(Ent.ObjectId) Then
                    ModifiedObjIds.Add(e.DBObject.ObjectId)
                End If
            End If
        End If
    End Sub
#End Region
    '
    Private Sub DocumentCreated(sender As Object, e As DocumentCollectionEventArgs)
        ' Each new drawing gets the same database and command hooks as the first one.
        AddAppEvents(e.Document)
    End Sub
    Private Sub DocumentToBeDestroyed(sender As Object, e As DocumentCollectionEventArgs)

    End Sub
    Private Sub DocumentDestroyed(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentDestroyedEventArgs)

    End Sub

    'Event on Document Activated
    Public Shared Sub DocumentActivated(sender As Object, e As Autodesk.AutoCAD.ApplicationServices.DocumentCollectionEventArgs)
        ' The collections are shared across drawings, so clearing them on every switch keeps ids
        ' from one database out of another.
        AppendedObjIds.Clear()
        ModifiedObjIds.Clear()
        ModifiedBlkIds.Clear()

    End Sub
#End Region

#Region "Evènements sur la Ligne de commande "

    '
    Public Sub CmdWillStart(o As Object, e As CommandEventArgs)

        ' Clearing here means that whatever CmdEnded reads was recorded during this command only.
        AppendedObjIds.Clear()
        ModifiedObjIds.Clear()
        ModifiedBlkIds.Clear()

        ' The global name is the English, non-localised command name, so the comparisons here and
        ' in CmdEnded work in any language version.
        CurCommand = e.GlobalCommandName
        Select Case e.GlobalCommandName
            Case "SSCSYMBOLE", "SSINSPERCEMENT", "SSPERCEMENT", "SSINSERTPERETI", "GRIP_POPUP", "GRIP_STRETCH", "COPY", "MIRROR", "PASTECLIP"
                'rien pour l'instant
        End Select

    End Sub
    '
    Public Sub CmdEnded(o As Object, e As CommandEventArgs)

        ' Option Compare Text makes these command-name matches case-insensitive.
        Select Case e.GlobalCommandName
            Case "MLEADER"
                ' Works only inside the label process. CurProcess is reset even when nothing was
                ' appended, so the process covers a single MLEADER run.
                If CurProcess = "SSETIQUETTE" Then
                    ' SetEtiquette runs only if at least one MLeader was recorded and the stored
                    ' id is still valid.
                    If AppendedObjIds.Count > 0 Then
                        If MleaderObjId.IsValid Then
                            SetEtiquette(MleaderObjId)
                        End If
                        AppendedObjIds.Clear()
                    End If
                    CurProcess = ""
                End If

            Case "SSCSYMBOLE" 'deprecated
            Case "GRIP_POPUP", "GRIP_STRETCH"
                ' Grip edits of a percement change the block references that ObjModified
                ' collected; UpdatePer refreshes their stored infos.
                UpdatePer()
            Case "COPY", "MIRROR", "PASTECLIP", "-ARRAY", "ARRAY"
                ' Copy-like commands are handled only when something was appended. The list is
                ' emptied either way, so the next command starts fresh.
                If AppendedObjIds.Count > 0 Then
                    SetObjAppended(AppendedObjIds)
                End If
                AppendedObjIds.Clear()

            Case "POINT"
                ' Releases the wait that SetNodal started.
                eWait = False

        End Select

    End Sub
    '
    Public Sub CmdCancelled(o As Object, e As CommandEventArgs)

        ' A cancelled command leaves no process or command name behind. The collections are
        ' emptied on the next CmdWillStart.
        CurProcess = ""
        CurCommand = ""

    End Sub
    '
    Public Sub CmdUnknownCommand(o As Object, e As UnknownCommandEventArgs)
    End Sub

    Public Sub CmdLispWillStart(o As Object, e As LispWillStartEventArgs)
    End Sub
    Public Sub CmdLispEnded(o As Object, e As EventArgs)
    End Sub
    Public Sub CmdLispCancelled(o As Object, e As EventArgs)
    End Sub

#End Region

#Region " Gestion des Calibrages "

    ''' <summary>
    ''' Requires InitDatas to have assigned both servers, since their datasets, connection and tarif
    ''' are read before the dialog is shown.
    ''' </summary>
    <CommandMethod("SSCALIBRAGE")> _
    Public Sub CmdCalibrage()

        If AcLicence.IsValidLicence Then
            ' The form is built once and kept until its Closed event sets the field to Nothing, so
            ' the next call after closing builds a fresh one. The DataUpdated and LoadCatalogue
            ' handlers attach through WithEvents when the field is assigned.
            If ObjCalibrage Is Nothing Then
                ObjCalibrage = New CFAwCalibrage()
                AddHandler ObjCalibrage.Closed, AddressOf ObjCalibrage_Closed
            End If

            ' Current datasets and tarif are pushed on every call, so a reused form also sees data
            ' refreshed since it was built.
            With ObjCalibrage
                .FormShowMode = frmShowMode.Modal
                .DataSet_Datas = ObjAcDatasServer.DataSetDatas
                .DataConnection = ObjAcDatasServer.Connection
                .Tarif = ObjCatalogueServer.Tarif
                .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                .StartPosition = FormStartPosition.CenterParent
            End With
            Dim CalibrageForm As CFAwCalibrage = ObjCFAwCalibrage
            ' Shown through AutoCAD's modal dialog host, so the drawing stays blocked until the
            ' form closes.
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjCalibrage)
        End If
    End Sub

    '26/09/04
    Private Sub ObjCalibrage_Closed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Dropping the reference is what makes CmdCalibrage build a new form on its next call.
        ObjCalibrage = Nothing

    End Sub

    '* 26/09/07
    Private Sub ObjCalibrage_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjCalibrage.DataUpdated

        Try
            ' The form's change set is merged into the shared datas dataset before the outcome of
            ' Update_Prp_Calibrage is read.
            ObjAcDatasServer.DataSetDatas.Merge(e.DataSetChange)
            With ObjAcDatasServer.Update_Prp_Calibrage
                If .UpdateError Then
                    e.UpdateError = True
                Else
                    e.UpdateError = False
                End If
                ' The added, deleted and modified counts go back through the event args so the
                ' form can report them.
                e.DatasAdded = .DatasAdded
                e.DatasDeleted = .DatasDeleted
                e.DatasModified = .DatasModified
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Calibrages !." & ControlChars.NewLine & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '* 26/09/07
    Private Sub ObjCalibrage_LoadCatalogue(ByVal sender As Object, ByVal e As LoadCatalogueEndEventArgs) Handles ObjCalibrage.LoadCatalogue
        ' Demande chargement des Tables prp des Catalogues
        With ObjCatalogueServer
            ' The catalogue for the requested tarif is pushed to the form only when FillDatas
            ' returns True; on failure the form keeps its previous catalogue. CnCatalogue and
            ' m_Tarif from InitDatas are left unchanged.
            If .FillDatas(e.TarifName, False, False) Then
                With ObjCalibrage
                    .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                    .Tarif = ObjCatalogueServer.Tarif
                End With
            End If
        End With
    End Sub
#End Region

#Region " Gestion Elevations "

    <CommandMethod("SSELEVATION")> _
    Public Sub CmdElevation()

        If AcLicence.IsValidLicence Then
            Dim objElev As New CFAcElevation()
            With objElev
                ' The dialog is modal and the result is read after it closes.
                .ShowDialog()
                Dim res As DialogResult = .DialogResult
                If res = DialogResult.OK Then
                Else

                End If
            End With

            ' A form shown with ShowDialog is not disposed when closed, so it is released
            ' explicitly.
            objElev.Dispose()

        End If
    End Sub

#End Region

#Region " Création Nouveau Symbole "
    ''' <summary>
    ''' The template name is resolved by AutoCAD's own template lookup, and the new drawing is made
    ''' the active one.
    ''' </summary>
    <CommandMethod("SSNEWSYM")> Public Sub NewSym()
        If AcLicence.IsValidLicence Then
            Dim NewDoc As Document = Core.Application.DocumentManager.Add("SSymbole.dwt")
            Core.Application.DocumentManager.MdiActiveDocument = NewDoc
        End If
    End Sub

    <CommandMethod("SSPASTENEWSYM")> Public Sub PastNewSym()
        If AcLicence.IsValidLicence Then
            Dim NewDoc As Document = Core.Application.DocumentManager.Add("SSymbole.dwt")

            ' Chr(13) acts as Enter: paste the clipboard, answer the insertion point with 0,0,
            ' then run _SSCVIEW. The activate flag set to True brings the new drawing forward so
            ' the queued input runs there.
            NewDoc.SendStringToExecute("_pasteclip" & Chr(13) & "0,0" & Chr(13) & "_SSCVIEW" & Chr(13), True, False, False)

        End If
    End Sub
#End Region

#Region " Gestion Nodale "

    <CommandMethod("SSNODAL")> Public Sub SetNodal()
        If AcLicence.IsValidLicence Then
            ' Set before the command is queued, so the flag is already True by the time POINT ends
            ' and CmdEnded clears it.
            eWait = True
            ' The trailing space acts as Enter to start POINT.
            Core.Application.DocumentManager.MdiActiveDocument.SendStringToExecute("_Point ", True, False, False)
        End If
    End Sub
#End Region

#Region " Enregistrement QSAVE difference nom Fichier avec desinence .dwg "

    <CommandMethod("SSQSAVE")> Public Sub Qsave()
        If AcLicence.IsValidLicence Then
            Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor

            Try
                Dim PromptResult As PromptResult
                Dim GetStringOptions As New PromptStringOptions(ControlChars.NewLine & "Nom du Fichier : ")
                ' Spaces are allowed so that file names containing blanks can be typed.
                GetStringOptions.AllowSpaces = True
                PromptResult = Ed.GetString(GetStringOptions)

                Select Case PromptResult.Status
                    Case PromptStatus.OK
                        ' An empty answer, or any status other than OK, saves nothing.
                        If PromptResult.StringResult <> "" Then
                            Dim strUserInput As String = PromptResult.StringResult
                            Dim Db As Database = HostApplicationServices.WorkingDatabase
                            Dim bAlreadyExists As Boolean = False
                            Dim bOverwriteFile As Boolean = False

                            ' A name without the extension gets one appended, for example plan
                            ' becomes plan.dwg.
                            If Not strUserInput.EndsWith(".dwg") Then
                                strUserInput &= ".dwg"
                            End If


                            If System.IO.File.Exists(strUserInput) Then
                                bAlreadyExists = True
                                ' Only Yes sets the overwrite flag. No or Cancel leave
                                ' bAlreadyExists True and bOverwriteFile False, so neither save
                                ' branch below runs, though the name is still echoed and the
                                ' display regenerated.
                                If MessageBox.Show("< " & strUserInput & "> existe déjà !. " & ControlChars.NewLine & "Voulez-vous le remplacer ?.", "Enregistre un Symbole", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                    bOverwriteFile = True
                                End If
                            End If

                            'Grab the default filename for the database 
                            'The filename is the last file that the Database has been read from or written to
                            If Db.Filename = "" Then
                                ' With an empty database Filename the name goes straight to
                                ' _QSAVE; "_Y" confirms replacing the existing file.
                                If bAlreadyExists And bOverwriteFile Then
                                    Ed.Command("_QSAVE", strUserInput, "_Y")
                                End If
                                If Not bAlreadyExists Then
                                    Ed.Command("_QSAVE", strUserInput)
                                End If
                            Else
                                If bAlreadyExists And bOverwriteFile Then
                                    ' The empty first argument answers SAVEAS's first prompt with
                                    ' Enter, then the name follows and "_Y" confirms the
                                    ' replacement.
                                    Ed.Command("_SAVEAS", "", strUserInput, "_Y")
                                End If
                                If Not bAlreadyExists Then
                                    Ed.Command("_SAVEAS", "", strUserInput)
                                End If
                            End If
                            Ed.WriteMessage(strUserInput & ControlChars.NewLine)
                            Ed.Regen()
                        End If
                End Select


            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Ed.WriteMessage("*Error SSQSAVE*")

            End Try
        End If

    End Sub

#End Region

#Region " Gestion eXrecord "

    ''' <summary>
    ''' Loops on the dialog: Retry picks an entity and fills the dialog, and OK or Cancel leaves the
    ''' loop. Any other result shows the dialog again unchanged.
    ''' </summary>
    <CommandMethod("SSGETDLGXRD")> Public Sub GetDlgXrd()
        If AcLicence.IsValidLicence Then
            '
            Dim ObjXrd As New CFAcXrecord
            Dim NewId As ObjectId
            '
            While True
                'Affiche la boite de Dialogue 
                ObjXrd.ShowDialog()
                '' eXrecord = Liens logiques: permettent de rattacher des infos 
                '' à nos objets sans toucher à l'existant qui reste intouchable 
                '' seules les extension dictionnaires(interface de l'eXrecord) ont des doits 
                '' de regard sur les entités!- on peut y stocker les tables etc...
                'The eXrecord is available from extension dictionary on entities ! 
                Select Case ObjXrd.DialogResult
                    ' Nothing to do here; the test after the Select ends the loop.
                    Case DialogResult.OK
                        ' Close the Modal Dialog Box 
                    Case DialogResult.Retry
                        ' Get another entity 
                        NewId = GetEntity("" & ControlChars.NewLine & "Sélectionnez un Objet : ")
                        ' A cancelled pick returns a null id, and the dialog is then shown again
                        ' with its previous content.
                        If Not NewId.IsNull Then
                            ObjXrd.SelId = NewId
                            'Affiche Xrecords d'une extension dictionnaire d'1 entitée
                            ObjXrd.AddDict(GetEntityXrecord(NewId))
                            Dim objProp As New CsSymProperties
                            ObjXrd.AddProperties(objProp.GetAt(NewId))
                        End If
                End Select
                ' Cancel also ends the loop even though the Select has no case for it.
                If ObjXrd.DialogResult = DialogResult.OK Or ObjXrd.DialogResult = DialogResult.Cancel Then Exit While

            End While
            ' The loop has ended, so the dialog is no longer shown; this only drops the reference.
            ObjXrd = Nothing
        End If

    End Sub
    'Renvoi ArrayList des ss ids de XRECORD 
    Private Function GetEntityXrecord(ByVal ObjId As ObjectId) As ArrayList

        ' Reads only. The transaction is committed on success and aborted after an AutoCAD runtime
        ' exception. Either way the list is returned, empty if nothing was read.
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Dim DictIds As New ArrayList

        Try
            Dim Ent As Entity = CType(Trans.GetObject(ObjId, OpenMode.ForRead, False), Entity)

            If TypeOf Ent Is BlockReference Then
                Dim BlkRef As BlockReference = CType(Trans.GetObject(ObjId, OpenMode.ForRead, False), BlockReference)
                Dim BTR As BlockTableRecord = CType(Trans.GetObject(BlkRef.BlockTableRecord, OpenMode.ForRead, False), BlockTableRecord)
                ' Dynamic blocks have their name read through GetDynBlocName and printed, which
                ' helps when the instance is anonymous.
                If BlkRef.IsDynamicBlock Then
                    Dim BlockName As String = GetDynBlocName(BlkRef)
                    Ed.WriteMessage(ControlChars.NewLine & ControlChars.NewLine & "Block Name = " & BlockName & " (DynamicBlock)")
                End If
            End If

            ' An entity without an extension dictionary has no valid id here and yields an empty
            ' list.
            Dim ExtObjId As ObjectId = Ent.ExtensionDictionary
            If ExtObjId.IsValid Then

                Dim DBDict As DBDictionary = CType(Trans.GetObject(Ent.ExtensionDictionary, OpenMode.ForRead, False), DBDictionary)
                If DBDict.Count > 0 Then

                    Using DictEnumer As DbDictionaryEnumerator = DBDict.GetEnumerator()

                        While DictEnumer.MoveNext()
                            Dim DictEntry As DBDictionaryEntry = DictEnumer.Current
                            ' Each entry is passed to GetTypeDictionary, which prints type
                            ' information for it.
                            Dim Obj As Object = GetTypeDictionary(Trans, DictEntry)
                            Ed.WriteMessage(ControlChars.NewLine & DictEntry.Key.ToString)
                            ' The list collects the dictionary keys as strings, not object ids, in
                            ' enumeration order.
                            DictIds.Add(DictEntry.Key.ToString)
                        End While
                    End Using
                End If
            End If
            ' Committing a read-only transaction ends it normally; nothing was opened for write.
            Trans.Commit()
            '
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de la lecture des Informations !." & ControlChars.NewLine & ex.Message, "GetEntityXrecord", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Trans.Abort()
        Finally
            Trans?.Dispose()

        End Try
        '
        Return DictIds
    End Function
    'Affiche la hiérarchie des types d'objets 
    Private Function GetTypeDictionary(ByVal Trans As Transaction, ByVal Obj As Object) As Object

        ' Walks nested dictionaries depth-first, printing each key with the ">>>> " prefix, and
        ' prints the type name of every object that is not a dictionary.
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim NewObj As Object = Obj

        ' Only DBDictionary objects are descended into; anything else ends the recursion.
        If TypeOf Obj Is DBDictionary Then
            Dim DictObj As DBDictionary = CType(Obj, DBDictionary)

            Using DictEnumer As DbDictionaryEnumerator = DictObj.GetEnumerator()
                While DictEnumer.MoveNext()
                    Dim DictEntry As DBDictionaryEntry = DictEnumer.Current
                    Ed.WriteMessage(ControlChars.NewLine & ">>>> " & DictEntry.Key)
                    Dim objR As Object = Trans.GetObject(DictEntry.Value, OpenMode.ForRead, False)
                    ' Every child value is opened in the caller's transaction, so the whole tree
                    ' is read within one transaction.
                    NewObj = GetTypeDictionary(Trans, objR)
                End While
            End Using
        Else
            Ed.WriteMessage(ControlChars.NewLine & "Type : " & Obj.GetType.Name)
        End If
        ' For a dictionary with entries this is what the last entry's recursion returned; for an
        ' empty dictionary or any other object it is Obj itself.
        Return NewObj
    End Function

#End Region

#Region " nouveau Syst coord Util Fctionnemnt GetCorner 17/05/04 "
    <CommandMethod("SSNEWUCS")> Public Sub CmdNewUCS()

    End Sub
    <CommandMethod("SSRESTOREWCS")> Public Sub CmdRestoreWCS()

        ' The identity matrix makes the current UCS coincide with the WCS.
        Core.Application.DocumentManager.MdiActiveDocument.Editor.CurrentUserCoordinateSystem = Matrix3d.Identity

    End Sub

#End Region
#Region "Gestion Percement " 'devenu objet!
    '
    'Met à jour les infos std du per que s'il est dans la selection 
    '
    Private Sub UpdatePer()

        ' Called from CmdEnded after grip edits. Only block references collected by ObjModified
        ' during that command are examined.
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim PerId As ObjectId

        Try
            If ModifiedBlkIds.Count > 0 Then
                For Each BlkId As ObjectId In ModifiedBlkIds
                    PerId = BlkId
                    ' Ids of blocks erased during the command are skipped.
                    If PerId.IsValid And Not PerId.IsErased Then
                        ' Only blocks that IsSSobjectType accepts with these arguments are treated
                        ' as percements; each gets a fresh CsAcPercementInfos so no values carry
                        ' over between blocks.
                        If IsSSobjectType(PerId, "SELREVEL", "SSPERCEMENT", "") = True Then
                            ObjPerInfos = New CsAcPercementInfos(PerId)
                            ObjPerInfos.UpdatePerInfos()
                        End If
                    End If

                Next
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ControlChars.NewLine & "*Error UpdatePer*")
        End Try

        ' Placed after the Try, so the list is emptied even when an error stops the loop part-way.
        ModifiedBlkIds.Clear()

    End Sub
    'Test si copy du symbole,ss par si cop du Per seulement
    Public Sub SetObjAppended(ObjIds As ObjectIdCollection)
        Dim PerColl As ObjectIdCollection
        ' Keeps, among the modified block references, those that FilterObjectType matches on the
        ' SS_SYM_XRECORD record with the SSPERCEMENT value; no percement means nothing is done.
        PerColl = FilterObjectType(ModifiedBlkIds, "SS_SYM_XRECORD", New String() {"SSPERCEMENT"})
        If PerColl.Count > 0 Then
            Dim TabEtiType() As SSEtiType = New SSEtiType() {SSEtiType.Percument}
            ' Percement labels are looked for among the objects appended during the command.
            Dim EtiColl As SSObjectColl = GetFilterEti(AppendedObjIds, TabEtiType)
            'Si aucune étiquette de percement dans la selection  en entrée 
            If EtiColl.Count = 0 Then
                'Réinitialise les InfoStd Per 
                ClearInfosPer(PerColl)
            Else
                'maJ Info étiquette dans le Per
                UpdateInfosPer(PerColl, EtiColl)
            End If
        End If

    End Sub
    '
    Private Function GetFilterEti(ObjIds As ObjectIdCollection, EtiTypes() As SSEtiType) As SSObjectColl
        ' Reads only. Returns an empty collection for a null or empty id list, and after an
        ' exception returns whatever items were collected before it.
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim CurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = CurDb.TransactionManager.StartTransaction
        Dim EtiId As ObjectId
        Dim EtiColl As New SSObjectColl
        Try

            If ObjIds IsNot Nothing Then
                If ObjIds.Count > 0 Then
                    For Each EtiId In ObjIds
                        ' Erased ids are skipped, so objects created and deleted within the
                        ' command are ignored.
                        If EtiId.IsValid And Not EtiId.IsErased And Not EtiId.IsEffectivelyErased Then
                            Dim ent As Entity = CType(Trans.GetObject(EtiId, OpenMode.ForRead, False), Entity)
                            If TypeOf ent Is MLeader Then

                                Dim EtiInfos As New CsEtiInformations
                                ' Labels whose infos GetAt cannot read are left out.
                                If EtiInfos.GetAt(EtiId) Then
                                    Dim i As Integer
                                    ' A label is added once for each matching entry in EtiTypes,
                                    ' so a duplicated type in the array adds the same label twice.
                                    For i = 0 To EtiTypes.Length - 1
                                        If EtiInfos.EtiType = EtiTypes(i) Then
                                            '
                                            Dim EtiItem As New SSObjectItem
                                            EtiItem.CustomObject = EtiInfos
                                            EtiItem.ObjectId = EtiId
                                            ' Every label goes into group 0.
                                            EtiItem.IndexGroupe = 0
                                            EtiColl.Add(EtiItem)
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    Next
                End If
            End If
            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
        Finally
            Trans?.Dispose()
        End Try
        Return EtiColl
    End Function
    '
    Private Sub UpdateInfosPer(ObjIds As ObjectIdCollection, EtiColl As SSObjectColl)
        ' Pairs each percement with the label that carries the same stored label handle, then
        ' rewrites both sides to point at each other's own handles.
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim CurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = CurDb.TransactionManager.StartTransaction
        Dim objId As ObjectId
        ' One infos object is reused; GetPerInfosItem reloads it for each percement.
        Dim ObjInfosPer As New CsAcPercementInfos

        Try
            ' With no labels there is nothing to pair, and the transaction just commits.
            If EtiColl.Count > 0 Then
                For Each objId In ObjIds
                    If objId.IsValid And Not objId.IsErased And Not objId.IsEffectivelyErased Then
                        ' Percements are opened for write and remain open until the final Commit;
                        ' an AutoCAD runtime exception aborts the transaction.
                        Dim ent As Entity = CType(Trans.GetObject(objId, OpenMode.ForWrite, False), Entity)
                        If TypeOf ent Is BlockReference Then
                            ' Explore the extension dictionary 
                            If ent.ExtensionDictionary.IsValid Then
                                '
                                Dim DBDict As DBDictionary = CType(Trans.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite, False), DBDictionary)
                                If TypeOf ent Is BlockReference Then
                                    ' Only blocks whose extension dictionary holds a non-empty
                                    ' SS_SYM_XRECORD are processed.
                                    If ExistDictionary(DBDict, "SS_SYM_XRECORD") Then
                                        Dim Xrd As Xrecord = CType(Trans.GetObject(DBDict.GetAt("SS_SYM_XRECORD"), OpenMode.ForWrite), Xrecord)
                                        If Xrd.Data IsNot Nothing Then
                                            Try
                                                If Xrd.Data.AsArray.Length > 0 Then
                                                    ' Loads this percement's stored infos, including the
                                                    ' label handle it was last linked to.
                                                    ObjInfosPer.GetPerInfosItem(objId)
                                                    Dim HandlePer As Long = ObjInfosPer.HandlePer
                                                    For Each EtiItem As SSObjectItem In EtiColl
                                                        Dim Etiinfos As CsEtiInformations = CType(EtiItem.CustomObject, CsEtiInformations)
                                                        ' For example, if label and percement both store
                                                        ' label handle 500 and their own handles are 812 and
                                                        ' 813, the label gets HandleEti 812 and HandleObject
                                                        ' 813. The percement gets HandleEti 812 and
                                                        ' HandlePer 813.
                                                        If Etiinfos.HandleEti = ObjInfosPer.HandleEti Then
                                                            '
                                                            'on empeche nouvelles réactions Update 
                                                            Etiinfos.HandleEti = EtiItem.ObjectId.Handle.Value
                                                            Etiinfos.HandleObject = objId.Handle.Value
                                                            Etiinfos.SetAt(EtiItem.ObjectId)
                                                            ' The label's SS_IDS_XRECORD entry is removed once
                                                            ' the label has been re-linked.
                                                            EraseDictionary("SS_IDS_XRECORD", EtiItem.ObjectId)
                                                            'Met à jour les infos dans le Percement
                                                            ObjInfosPer.HandleEti = EtiItem.ObjectId.Handle.Value
                                                            ObjInfosPer.HandlePer = objId.Handle.Value
                                                            ObjInfosPer.UpdatePerInfos()
                                                        End If
                                                    Next
                                                End If
                                            Catch
                                                ' Any error while reading the record data is
                                                ' reported, and the loop moves on to the next
                                                ' percement.
                                                Ed.WriteMessage(ControlChars.NewLine & "*Error UpdateInfosPer > TypedValue*")
                                            End Try
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
            Ed.WriteMessage(ControlChars.NewLine & "*Error UpdateInfosPer*")
        Finally
            Trans?.Dispose()
        End Try
    End Sub
    '
    'Réinitialise les info percement ,nettoie l'existant info Std 
    Private Sub ClearInfosPer(ObjIds As ObjectIdCollection)
        ' Unlinks each percement from any label by storing label handle 0 and its own handle, with
        ' the same record checks as UpdateInfosPer.
        Dim Ed As Editor = CType(Core.Application.DocumentManager.MdiActiveDocument.Editor, Editor)
        Dim CurDb As Database = CType(HostApplicationServices.WorkingDatabase, Database)
        Dim Trans As Transaction = CType(CurDb.TransactionManager.StartTransaction, Transaction)
        Dim objId As ObjectId
        ' One infos object is reused and reloaded for each percement by GetPerInfosItem.
        Dim ObjInfosPer As New CsAcPercementInfos

        Try
            For Each objId In ObjIds
                If objId.IsValid And Not objId.IsErased And Not objId.IsEffectivelyErased Then
                    Dim ent As Entity = CType(Trans.GetObject(objId, OpenMode.ForWrite, False), Entity)
                    If TypeOf ent Is BlockReference Then
                        ' Explore the extension dictionary 
                        If ent.ExtensionDictionary.IsValid Then
                            Dim DBDict As DBDictionary = CType(Trans.GetObject(ent.ExtensionDictionary, OpenMode.ForWrite, False), DBDictionary)
                            If TypeOf ent Is BlockReference Then
                                If ExistDictionary(DBDict, "SS_SYM_XRECORD") Then
                                    Dim Xrd As Xrecord = CType(Trans.GetObject(DBDict.GetAt("SS_SYM_XRECORD"), OpenMode.ForWrite), Xrecord)
                                    If Xrd.Data IsNot Nothing Then
                                        Try
                                            ' Records with empty data are skipped, as in
                                            ' UpdateInfosPer.
                                            If Xrd.Data.AsArray.Length > 0 Then
                                                ObjInfosPer.GetPerInfosItem(objId)
                                                ' For example, a copied percement with handle 813
                                                ' that stored label handle 500 ends with HandleEti 0
                                                ' and HandlePer 813.
                                                ObjInfosPer.HandleEti = 0
                                                ObjInfosPer.HandlePer = objId.Handle.Value
                                                ObjInfosPer.UpdatePerInfos()
                                            End If
                                        Catch
                                            Ed.WriteMessage(ControlChars.NewLine & "*Error ClearInfosPer > TypedValue*")
                                        End Try
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            Trans.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
            Ed.WriteMessage(ControlChars.NewLine & "*Error ClearInfosPer*")
        Finally
            Trans?.Dispose()
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Called from CmdEnded after MLEADER in the label process. Non-MLeader or erased ids change
    ''' nothing, and the transaction still commits.
    ''' </summary>
    Private Sub SetEtiquette(ByVal ObjId As ObjectId)
        Dim CurDb As Database = HostApplicationServices.WorkingDatabase
        Dim Ed As Editor = Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Trans As Transaction = CurDb.TransactionManager.StartTransaction

        Try

            ' The id was recorded during the command, so it may have been erased since.
            If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                Dim Ent As Entity = CType(Trans.GetObject(ObjId, OpenMode.ForWrite, False), Entity)

                If TypeOf Ent Is MLeader Then
                    Dim MlEtiq As MLeader = CType(Ent, MLeader)
                    Dim StyleId As ObjectId = MlEtiq.MLeaderStyle
                    Dim EtiStyle As MLeaderStyle = CType(Trans.GetObject(StyleId, OpenMode.ForWrite, False), MLeaderStyle)
                    'Set readings
                    Dim EtiText As MText = MlEtiq.MText
                    ' The label text is replaced with this fixed value.
                    EtiText.Contents = "TEXTE"
                    ' The MText property of an MLeader returns a copy, so the edited copy must be
                    ' assigned back for the change to be stored.
                    MlEtiq.MText = EtiText

                End If
            End If
            ' Commit writes the new text; an AutoCAD runtime exception instead shows a message and
            ' aborts.
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetEtiquette Error" & vbNewLine & ex.Message, "SetEtiquette", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Trans.Abort()
        Finally
            Trans?.Dispose()
        End Try
    End Sub
    '
End Class
