' Loads the data and catalogue servers, hooks AutoCAD document, database and command events, and
' defines the SS* commands that insert, number, label and update pipe blocks and reference points.
' While a command runs, database events collect the ids of appended and modified objects into
' shared collections. CmdWillStart empties those collections, and CmdEnded or CmdCancelled hands
' them to SetObjAppended, UpdateTpe and UpdateCpe, which rewrite the xrecord data on pipes, labels
' and sections. The numbering, label-scale, reference-point and layer commands read and write the
' same xrecords directly. Option Compare Text makes the string = and Select Case tests here
' case-insensitive, including command names, keywords and block names.
Option Compare Text

Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Autodesk.AutoCAD
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.DatabaseServices.HostApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports GarriVia
Imports MelviBex
Imports LorbeNia
Imports TelreNex
Imports RenteNor
Imports DorriRia
Imports SolvoZo
Imports SSAcAppInterop.SSAcInterop

Public Class CsAppEuPe
    Implements IExtensionApplication

    ' =========================================================================
    ' Constantes Publiques
    '
    Public Const MLEADER_PRTPE_STYLENAME As String = "SSPRTPE"
    Public Const ETI_DEF_BLOCKNAME As String = "SSEtiEuPe"
    Public Const ETI_DEF_FILEBLOCKNAME As String = "SSEtiEuPe.dwg"
    '
    Public Const PTS_DEF_BLOCKNAME As String = "SSRefPoint"
    ''' <summary>
    ''' PTS_DEF_BLOCKNAME (above) is the name ObjectAppended matches during SSINSTPS, and the name
    ''' InsPtsBlock and InsertPts look up. Renaming it changes which appended references
    ''' SetInsertPts later moves onto its layer.
    ''' </summary>
    Public Const PTS_DEF_FILEBLOCKNAME As String = "SSRefPoint.dwg"
    '
    Public Const TPE_DEF_EXTFILENAME As String = "SSDYNTPE.dwg"
    ''' <summary>
    ''' TPE_DEF_BLOCKNAME holds the same text as the literal "SSDYNTUPE" that ObjModified_1,
    ''' GetTpeInfos, the numbering commands, EuTpeRefresh, CmdMajEuTpe and CmdMajOptEuTpe pass
    ''' directly. Changing the constant alone leaves those literals on the old name. Both
    ''' DEF_*_SYMBOLENAME constants below reuse it.
    ''' </summary>
    Public Const TPE_DEF_BLOCKNAME As String = "SSDYNTUPE"
    ''' <summary>
    ''' DEF_PRCPE_OBJECTTYPE is the ObjectType that SetObjAppended looks for in SS_SYM_XRECORD to
    ''' pick out section blocks among the modified block references.
    ''' </summary>
    Public Const DEF_PRCPE_OBJECTTYPE As String = "SSPCEUPE"

    ' Tarif PE-SILENT
    Public Const REG_SECTION_TBEUPESILENT As String = "SSTBEUPESILENT"
    Public Const REG_SECTION_TBEUPESILENT_CAT As String = REG_SECTION_TBEUPESILENT & "\CATALOGUE"
    Public Const DEF_PATH_PEMANCHON As String = "..\Sanitaire\Geberit Pe\"
    Public Const DEF_PRTPE_OBJECTTYPE As String = "SSTBEUPE"
    Public Const DEF_PRTPE_SYMBOLENAME As String = TPE_DEF_BLOCKNAME
    Public Const DEF_PRTPE_TARIF As String = "GEBERIT PE"
    Public Const DEF_PRTPE_NOARTICLE As String = "363.000"
    Public Const DEF_PRTPE_DESIGNATION As String = "Tuyau PE en barre"

    ' Tarif PE-SILENT
    Public Const REG_SECTION_TBEUPE As String = "SSTBEUPE"
    ''' <summary>
    ''' The two REG_SECTION values also act as ObjectType filter values. UpdateTpe and
    ''' SetObjAppended keep only those block references whose SS_SYM_XRECORD ObjectType equals one
    ''' of them, so a new pipe kind is processed only if its type is added to both filter arrays.
    ''' </summary>
    Public Const REG_SECTION_TBEUPE_CAT As String = REG_SECTION_TBEUPE & "\CATALOGUE"
    Public Const DEF_PRTPESILENT_OBJECTTYPE As String = "SSTBEUPESILENT"
    Public Const DEF_PRTPESILENT_SYMBOLENAME As String = TPE_DEF_BLOCKNAME
    Public Const DEF_PRTPESILENT_TARIF As String = "GEBERIT DISTRIBUTION"
    Public Const DEF_PRTPESILENT_NOARTICLE As String = "310.000"
    Public Const DEF_PRTPESILENT_DESIGNATION As String = "Tuyau PE-SILENT en barres"

    ' =========================================================================
    ' Variables Public
    '
    Public Shared Last3DPoint As Point3d
    ''' <summary>
    ''' Last3DPoint (above) and LastObjectId receive the position and id of the last reference point
    ''' that SetInsertPts moves. LastAngleResult is filled by PromptedForAngle. All of them are
    ''' Shared, so every drawing in the session sees the same values.
    ''' </summary>
    Public Shared Last2DPoint As Point3d
    Public Shared LastObjectId As ObjectId
    Public Shared LastAngleResult As PromptDoubleResult
    Public Shared LastAngleRotation As Double
    ''' <summary>
    ''' ObjModified records ids only while this flag is False. A Shared Boolean starts as False, so
    ''' recording is on unless other code sets the flag to True.
    ''' </summary>
    Public Shared EnObjModifiedEvents As Boolean
    Public Shared MleaderObjId As ObjectId
    '
    Public Shared AppendedObjIds As New ObjectIdCollection
    ''' <summary>
    ''' AppendedObjIds (above) is filled by ObjectAppended and emptied by CmdWillStart for the
    ''' listed commands, by DocumentActivated, and after processing in CmdEnded and CmdCancelled.
    ''' ModifiedBlkIds below is filled by ObjModified and read by SetObjAppended, UpdateTpe,
    ''' UpdateCpe and MajCpeEti. UpdateCpe empties it, and CmdMajEuTpe replaces it with a new
    ''' collection.
    ''' </summary>
    Public Shared ModifiedObjIds As New ObjectIdCollection
    Public Shared ModifiedBlkIds As New ObjectIdCollection
    '
    Public Shared CurPrfType As PrfType
    ''' <summary>
    ''' CmdWillStart sets CurCommand for the commands it lists, and ObjectAppended overwrites it
    ''' from CommandInProgress each time an object is appended. CmdEnded and CmdCancelled reset it
    ''' to an empty string. CurProcess holds "SSINSTPS" only from the start of that command until
    ''' InsertPts, CmdEnded, CmdCancelled or CmdLispCancelled clears it.
    ''' </summary>
    Public Shared CurCommand As String
    Public Shared CurProcess As String
    Public Shared CurTypeCadNorm As TypeCadNorm
    Public Shared CurLispCommand As String
    '
    Public Shared DefTpeType As String = "Pe"
    ''' <summary>
    ''' These are session-only prompt defaults. DefTpeType (above) is the keyword default in
    ''' SSINSTPE, and DefSelSortEuTpe and DefSortEuTpe are the defaults in SSEUTPESORT. Each command
    ''' writes back the user's choice, so the next run offers it again, but nothing saves them to
    ''' the registry.
    ''' </summary>
    Public Shared DefTpeDiamètre As Double = 110.0#
    Public Shared DefTpePente As Double = 2.0#
    Public Shared DefSelSortEuTpe As String = "Tous"
    Public Shared DefSortEuTpe As String = "Troncon"
    '
    Public Shared ObjEuTpeInsert As CsEuTpeInsert

    ' =========================================================================
    ' Variables Private
    '
    Private m_IdPtsBlock As ObjectId
    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a new CFPropPts in GetPropPTS wires its
    ''' KChange event to ObjCFPropsPts_KChange. m_IdPtsBlock (above) holds the preview reference
    ''' point that the handler inserts or moves.
    ''' </summary>
    Public WithEvents ObjCFPropsPts As CFPropPts
    ''' <summary>
    ''' m_EuTpeIds is handed to CsEuTpeInsert by SetInsertTpe and read back after a successful
    ''' insert. ExistNoTroncon rebuilds it from every pipe reference in the drawing, and
    ''' SetObjAppended adds the pipe ids it renumbers.
    ''' </summary>
    Public m_EuTpeIds As New ObjectIdCollection

    ''' <summary>
    ''' Every command except SSEUMENU and SSINSUNION tests AcLicence.IsValidLicence first and
    ''' returns silently when it is False.
    ''' </summary>
    Friend Shared AcLicence As New CsLicenceManager(False, False)

    ' -------------------------------------------------------------------------
    Public Shared DatasPrTpe As CsDatasPrTpe
    ' =========================================================================
    ' Variables Calques
    '
    Private WithEvents ObjOptPrTpe As CFOptPrTpe
    ' =========================================================================
    ' Variable base de données pour CsAcSdDocControl.DataServer
    '
    Public Shared WithEvents ObjAwLayerIsol As CFLayerIsol
    ' =========================================================================
    ' Variable base de données pour DataServer
    '
    Friend Shared WithEvents ObjAcDatasServer As CsAcDatasOleDbServer
    ''' <summary>
    ''' Both servers are Shared WithEvents fields. Assigning them in InitDatas is what attaches the
    ''' Handles-based DataLoad and Progress handlers below, so the assignment has to happen before
    ''' any fill for progress to be shown.
    ''' </summary>
    Friend Shared WithEvents ObjCatalogueServer As CsCatalogueOleDbServer
    ' =========================================================================
    Friend Shared CnData As OleDbConnection
    ''' <summary>
    ''' CnCatalogue and m_Tarif are assigned only when InitDatas itself fills the catalogue. If the
    ''' catalogue was already loaded or is not valid, they keep their earlier values, which are
    ''' Nothing at first.
    ''' </summary>
    Friend Shared CnCatalogue As OleDbConnection
    ' =========================================================================
    Friend Shared m_Tarif As String
    '
    Friend Shared Function InitDatas() As Boolean
        ' Gets the shared server instances on first use and fills each one only when its database
        ' is valid and not yet loaded, so a repeat call does no loading. Ret becomes True only
        ' when the whole Try block completes. An AutoCAD runtime exception is reported and leaves
        ' Ret False, while any other exception type propagates to the caller.
        Dim Ret As Boolean

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            Ed.WriteMessage(vbCrLf & "Chargement des datas...")
            If ObjAcDatasServer Is Nothing Then
                ObjAcDatasServer = CsAcDatasOleDbServer.SharedAcDatasServer
            End If
            ' FillAllDatas raises DataLoad and Progress during the load, and the handlers below
            ' echo them to the command line and the progress meter.
            If ObjAcDatasServer.DataBaseIsValid And Not ObjAcDatasServer.DatasLoaded Then
                ObjAcDatasServer.FillAllDatas(True)
            End If
            '-------------------------------------------------------------------
            Ed.WriteMessage(vbCrLf & "Chargement des Catalogues...")
            If ObjCatalogueServer Is Nothing Then
                ObjCatalogueServer = CsCatalogueOleDbServer.SharedCatalogueServer
            End If
            ' The catalogue is filled with (True, False), and its connection and tariff are copied
            ' out only after this fill succeeds.
            If ObjCatalogueServer.CatalogueBaseIsValid And Not ObjCatalogueServer.DataLoaded Then
                With ObjCatalogueServer
                    .FillDatas(True, False)
                    CnCatalogue = .Connection
                    m_Tarif = .Tarif
                End With
            End If
            Ret = True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !." & vbCrLf & ex.Message, _
                            "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally

        End Try
        If Ret = False Then
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !.", _
                            "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        Return Ret

    End Function
    ' ------------------------------------------------------------------
    '  Fonction de lecture des datas de base ACCEES / SQL
    Private Shared Sub ObjAcDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
        ' Echoes each loading message. DoEvents lets the command line repaint during a long
        ' synchronous fill.
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Ed.WriteMessage(vbCrLf & MsgLoading)
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Shared Sub ObjDataServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
    End Sub
    Private Shared Pm As New ProgressMeter
    ''' <summary>
    ''' Drives the single Shared ProgressMeter from server events. An event with InitValue starts
    ''' the meter with e.Message and a limit of e.Max, each later event with a nonzero Value
    ''' advances it one step, and a Value of 0 stops it. Since Pm is shared, one load's start and
    ''' stop pair must finish before another load starts.
    ''' </summary>
    Private Shared Sub ObjDataServer_Progress(ByVal sender As Object, ByVal e As DataServerProgressEventArgs) Handles ObjAcDatasServer.Progress
        ' The servers end each load with a Value of 0.
        If e.InitValue Then
            Pm.Start(e.Message)
            Pm.SetLimit(e.Max)
        ElseIf e.Value = 0 Then
            Pm.Stop()
        Else
            Pm.MeterProgress()
        End If
        System.Windows.Forms.Application.DoEvents()

    End Sub

    ' -------------------------------------------------------------------------
    Public Sub Initialize() Implements IExtensionApplication.Initialize
        ' Handlers on the document collection are added first, so drawings opened later get their
        ' own events through DocumentCreated. Data are then loaded and the menu is set up. The
        ' drawing already active at load time never raises DocumentCreated, which is why
        ' AddAppEvents is called for it explicitly at the end.
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Ed.WriteMessage(vbCrLf & "SSEUPE.NET for Autocad Copyright © 2002-2024 SELREVEL")

        Try
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentCreated, New DocumentCollectionEventHandler(AddressOf Me.DocumentCreated)
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentToBeDestroyed, New DocumentCollectionEventHandler(AddressOf Me.DocumentToBeDestroyed)
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentDestroyed, New DocumentDestroyedEventHandler(AddressOf Me.DocumentDestroyed)
            AddHandler Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.DocumentActivated, New DocumentCollectionEventHandler(AddressOf Me.DocumentActivated)

            InitDatas()

            ' The menu is set up only for the single-product and multi-product licence types; any
            ' other type skips menu loading.
            Select Case CsRegistre.GetTypeLicence()
                Case TypeLicence.SingleProduit, _
                    TypeLicence.MultiProduits
                    Dim PrfTypeName As String = String.Empty
                    Dim PrfFile As String = String.Empty

                    Dim AppName As String = CsRegistre.GetRegSZ(RegRootKey.CurrentUser, _
                                                        "SSAPPLICATION", _
                                                        "SELREVEL_MenuName", _
                                                        "SSCVSEUNET", _
                                                        False)
                    Dim MenuGroupe As String = CsRegistre.GetRegSZ(RegRootKey.CurrentUser, _
                                                                    "SSAPPLICATION", _
                                                                    "SSCVSEUNET_MenuGroupeName", _
                                                                    "SSCVSEUNET", _
                                                                    False)

                    ' IsMenuLoaded keeps the menu from being loaded twice. Initialize loads it
                    ' from the application path, whereas SSEUMENU loads it from the support root
                    ' folder.
                    If CsAcApplication.IsMenuLoaded("SSCVSEUNET") = False Then
                        'Initialise le menu
                        CsAcMenu.LoadMenu("SSCVSEUNET", "SSCVSEUNET", CsFileFolder.GetAppPath())
                    End If
                Case Else

            End Select

            ' This writes True to ShowEvalVersionMsg on every load, whatever the licence type.
            CsRegistre.SetXRegBOOL(RegRootKey.CurrentUser, "Licence\SELREVEL", "ShowEvalVersionMsg", True)

            ' Initialise les "events"
            AddAppEvents(Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "SSEUPE.NET Initialize Modul Error")
            MessageBox.Show("Erreur lors de l'initialisation du module SSEUPE.NET" & vbCrLf & _
                            ex.Message, "Initalise le module SSEUPE.NET", _
                            MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally

        End Try

    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub

    ''' <summary>
    ''' Database and document handlers go on doc, or on the active document when doc is
    ''' Nothing. Called from Initialize for the first drawing and
    ''' from DocumentCreated for each new one.
    ''' </summary>
    Private Sub AddAppEvents(ByVal doc As Document)
        If doc Is Nothing Then
            doc = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument
        End If
        Dim db As Database = doc.Database
        ' Add our database level object event handlers
        ' Ajoute la gestion des "Events" pour les Objets appartenant à la bibliothèque
        ' et qui ont été crées à partir d'Autocad (pas par la programmation)
        AddHandler db.ObjectAppended, New ObjectEventHandler(AddressOf Me.ObjectAppended)
        ' ObjectAppended and ObjModified fill AppendedObjIds and ModifiedBlkIds while a command
        ' runs, and the command handlers below decide when those collections are cleared and
        ' consumed. Nothing here removes these handlers, so calling AddAppEvents twice for one
        ' document would run each handler twice per event.
        AddHandler db.ObjectOpenedForModify, New ObjectEventHandler(AddressOf Me.ObjOpenedForMod)
        AddHandler db.ObjectModified, New ObjectEventHandler(AddressOf Me.ObjModified)
        ' Add our document level event handlers
        AddHandler doc.CommandWillStart, New CommandEventHandler(AddressOf Me.CmdWillStart)
        ' CmdWillStart, CmdEnded and CmdCancelled carry the collect-then-update cycle. The Lisp
        ' handlers only reset CurLispCommand and CurProcess.
        AddHandler doc.CommandEnded, New CommandEventHandler(AddressOf Me.CmdEnded)
        AddHandler doc.CommandCancelled, New CommandEventHandler(AddressOf Me.CmdCancelled)
        AddHandler doc.UnknownCommand, New UnknownCommandEventHandler(AddressOf Me.CmdUnknownCommand)
        AddHandler doc.LispWillStart, New LispWillStartEventHandler(AddressOf Me.CmdLispWillStart)
        AddHandler doc.LispEnded, New EventHandler(AddressOf Me.CmdLispEnded)
        AddHandler doc.LispCancelled, New EventHandler(AddressOf Me.CmdLispCancelled)


    End Sub
    '
    Public Sub Entering(ByVal sender As Object, ByVal e As DraggingEndedEventArgs)
        ' Reports how many ids AppendedObjIds holds, but only while the active command is COPY; it
        ' prints nothing for any other command.
        If Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.CommandInProgress = "COPY" Then
            Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "ObjectAppended : " & AppendedObjIds.Count.ToString)
        End If
    End Sub
    Public Sub SelectionRemoved(ByVal sender As Object, ByVal e As SelectionRemovedEventArgs)

    End Sub
    Public Sub SelectionAdded(ByVal sender As Object, ByVal e As SelectionAddedEventArgs)

    End Sub

    '
    Public Sub PromptedForAngle(ByVal sender As Object, ByVal e As PromptDoubleResultEventArgs)
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' Keeps the last angle prompt result in the Shared LastAngleResult so later code can
            ' reuse it.
            LastAngleResult = e.Result
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        Finally

        End Try
    End Sub
    Public Sub PromptingForAngle(ByVal sender As Object, ByVal e As PromptAngleOptionsEventArgs)
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

    End Sub

    Private Sub ObjectAppended(ByVal o As Object, ByVal e As ObjectEventArgs)
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        ' CurCommand is refreshed on every appended object, so within ObjectAppended it names the
        ' running command even for commands that CmdWillStart does not list.
        CurCommand = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.CommandInProgress

        ' During SSINSTPS only block references named PTS_DEF_BLOCKNAME are kept, and the Contains
        ' test stores each id once. CmdEnded passes these ids to SetInsertPts.
        If CurProcess = "SSINSTPS" Then
            If TypeOf e.DBObject Is BlockReference Then
                If AppendedObjIds.Contains(e.DBObject.ObjectId) = False Then
                    If CType(e.DBObject, BlockReference).Name = PTS_DEF_BLOCKNAME Then
                        AppendedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If
            End If
        End If

        ' During COPY, MIRROR and PASTECLIP every new MLeader and block reference is kept,
        ' whatever its name. SetObjAppended later sorts out the labels and pipe or section blocks
        ' by their xrecords.
        Select Case CurCommand
            Case "COPY", "MIRROR", _
                    "PASTECLIP"
                If TypeOf e.DBObject Is MLeader Or TypeOf e.DBObject Is BlockReference Then
                    If AppendedObjIds.Contains(e.DBObject.ObjectId) = False Then
                        AppendedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If

        End Select

    End Sub
    Public Sub ObjOpenedForMod(ByVal o As Object, ByVal e As ObjectEventArgs)
        If TypeOf e.DBObject Is Entity Then
            If TypeOf e.DBObject Is BlockReference Then
                With CType(e.DBObject, BlockReference)
                    If .IsDynamicBlock Then
                        Dim BlkName As String = .Name
                    End If
                End With

            End If
        End If
    End Sub

    Public Sub ObjModified(ByVal sender As Object, ByVal e As ObjectEventArgs)
        Dim CommandName As String = String.Empty
        If Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument IsNot Nothing Then
            CommandName = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.CommandInProgress
        End If

        ' Any modified block reference goes into ModifiedBlkIds whatever its kind, because
        ' UpdateTpe, UpdateCpe and SetObjAppended filter by xrecord ObjectType later. Other
        ' entities go into ModifiedObjIds. Objects that are not entities, such as dictionaries and
        ' xrecords, are ignored, as is everything while EnObjModifiedEvents is True.
        If EnObjModifiedEvents = False Then
            If TypeOf e.DBObject Is Entity Then
                If TypeOf e.DBObject Is BlockReference Then
                    Dim Bref As BlockReference = e.DBObject

                    If ModifiedBlkIds.Contains(e.DBObject.ObjectId) = False Then
                        ModifiedBlkIds.Add(e.DBObject.ObjectId)
                    End If
                Else

                    Dim Ent As Entity = e.DBObject
                    If ModifiedObjIds.Contains(Ent.ObjectId) = False Then
                        ModifiedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If
            End If
        End If
    End Sub
    Public Sub ObjModified_1(ByVal sender As Object, ByVal e As ObjectEventArgs)
        Dim CurCommand As String = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.CommandInProgress

        If EnObjModifiedEvents = False Then
            If TypeOf e.DBObject Is Entity Then
                If TypeOf e.DBObject Is BlockReference Then
                    Dim Bref As BlockReference = e.DBObject
                    If ModifiedBlkIds.Contains(e.DBObject.ObjectId) = False Then
                        ModifiedBlkIds.Add(e.DBObject.ObjectId)

                        ' This variant records ids the same way as ObjModified. In addition, when
                        ' a newly recorded dynamic block resolves to the pipe definition and no
                        ' command is running (CurCommand is empty), it updates pipes and sections
                        ' at once and removes the id. GetDynamicBlockName is used here instead of
                        ' Bref.Name.
                        If Bref.IsDynamicBlock Then
                            If CsDynBlocks.GetDynamicBlockName(Bref) = "SSDYNTUPE" And CurCommand = String.Empty Then
                                UpdateTpe()
                                UpdateCpe()
                                ModifiedBlkIds.Remove(e.DBObject.ObjectId)
                            End If

                        End If
                    End If
                Else

                    Dim Ent As Entity = e.DBObject
                    If ModifiedObjIds.Contains(Ent.ObjectId) = False Then
                        ModifiedObjIds.Add(e.DBObject.ObjectId)
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub DocumentCreated(ByVal sender As Object, _
                                ByVal e As DocumentCollectionEventArgs)
        ' Each drawing opened after load gets its own set of database and command handlers.
        AddAppEvents(e.Document)
    End Sub
    Private Sub DocumentToBeDestroyed(ByVal sender As Object, _
                                 ByVal e As DocumentCollectionEventArgs)

    End Sub
    Private Sub DocumentDestroyed(ByVal sender As Object, _
                                 ByVal e As DocumentDestroyedEventArgs)

    End Sub

    Private Sub DocumentActivated(ByVal sender As Object, _
                                  ByVal e As DocumentCollectionEventArgs)
        ' ObjectIds belong to one database, so ids collected in the previous drawing are dropped
        ' when another drawing becomes active. Anything recorded there but not yet processed is
        ' discarded too.
        AppendedObjIds.Clear()
        ModifiedObjIds.Clear()
        ModifiedBlkIds.Clear()
        MleaderObjId = ObjectId.Null
    End Sub

    '
    Public Sub CmdWillStart(ByVal o As Object, ByVal e As CommandEventArgs)
        ' GlobalCommandName is the untranslated command name, so these cases match in any language
        ' version. Each listed command starts with empty collections, so CmdEnded sees only
        ' objects touched during this run. SSINSTPS also sets CurProcess, which switches
        ' ObjectAppended to collecting reference points.
        Select Case e.GlobalCommandName
            Case "SSINSTPS"
                CurCommand = e.GlobalCommandName '
                CurProcess = "SSINSTPS"
                ModifiedBlkIds.Clear()
                AppendedObjIds.Clear()
            Case "GRIP_POPUP", "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", _
                 "SSOUDUREMIRR", "SSOUDURE", "MOVE"

                CurCommand = e.GlobalCommandName ' Ajouté le 23/10/2021
                ModifiedBlkIds.Clear()
                AppendedObjIds.Clear()

            ' SCALE is handled in CmdEnded but is absent from this list, so for SCALE the
            ' collections are not emptied when it starts.
            Case "ROTATE", "COPY", "MIRROR", "PASTECLIP"
                CurCommand = e.GlobalCommandName '
                ModifiedBlkIds.Clear()
                AppendedObjIds.Clear()

        End Select

    End Sub
    Public Sub CmdEnded(ByVal o As Object, ByVal e As CommandEventArgs)
        'Ajouté le 23/10/2021
        Select Case e.GlobalCommandName
            ' UpdateTpe must run before UpdateCpe because UpdateCpe empties ModifiedBlkIds when it
            ' finishes. In the other order, UpdateTpe would find nothing to update.
            ' SSCHANGETRONCON is listed here but not in CmdWillStart, so its ModifiedBlkIds can
            ' include ids left over from before it started.
            Case "GRIP_POPUP", "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", _
                 "SSOUDUREMIRR", "SSOUDURE", "MOVE", _
                 "SSCHANGETRONCON"
                UpdateTpe()
                UpdateCpe()
                ModifiedBlkIds.Clear()

            ' These commands are not in CmdWillStart's list either, so ModifiedBlkIds holds
            ' everything recorded since it was last emptied. Only MajCpeEti runs on it; pipes are
            ' not refreshed by UpdateTpe.
            Case "SSOUDUREK", "SSOUDUREMIRRK"
                'Propose de renommer coupe/infos par rapport aux noms des étiquettes
                'associées par symétrie 
                CsEuCpeEti.MajCpeEti(ModifiedBlkIds)

                ModifiedBlkIds.Clear()

            ' SetObjAppended runs first: it pairs copied labels with copied pipes and sections and
            ' gives the pipes new numbers. UpdateTpe and UpdateCpe then refresh the pipes and the
            ' section labels from ModifiedBlkIds.
            Case "ROTATE", "COPY", "MIRROR", "PASTECLIP", "SCALE"

                If AppendedObjIds.Count > 0 Then
                    SetObjAppended(AppendedObjIds) '-------------------------------------------------
                End If
                UpdateTpe()
                UpdateCpe()
                AppendedObjIds.Clear()

            ' SetInsertPts moves the collected reference points onto their layer. Clearing
            ' CurProcess stops ObjectAppended from treating later appends as reference points.
            ' AppendedObjIds is not emptied here; the next listed command or a document switch
            ' empties it.
            Case "SSINSTPS"
                Dim ic As Integer = AppendedObjIds.Count
                SetInsertPts()
                CurProcess = ""

        End Select

        ' CurCommand is reset after every command, listed or not.
        CurCommand = ""
    End Sub
    Public Sub CmdCancelled(ByVal o As Object, ByVal e As CommandEventArgs)
        ' For a cancelled COPY, objects appended before the cancel are still passed to
        ' SetObjAppended. Unlike CmdEnded, UpdateTpe and UpdateCpe do not run here, and
        ' ModifiedBlkIds is left as it is.
        Select Case e.GlobalCommandName
            Case "COPY"
                If AppendedObjIds.Count > 0 Then
                    SetObjAppended(AppendedObjIds)
                End If
                AppendedObjIds.Clear()
        End Select

        ' Both markers are reset for any cancelled command, so an interrupted SSINSTPS stops
        ' collecting reference points.
        CurProcess = ""
        CurCommand = ""
    End Sub
    ' CmdUnknownCommand ne semble pas fonctionner
    Public Sub CmdUnknownCommand(ByVal o As Object, ByVal e As UnknownCommandEventArgs)

    End Sub
    '
    Public Sub CmdLispWillStart(ByVal o As Object, ByVal e As LispWillStartEventArgs)

    End Sub
    Public Sub CmdLispEnded(ByVal o As Object, ByVal e As EventArgs)
        CurLispCommand = ""
    End Sub
    Public Sub CmdLispCancelled(ByVal o As Object, ByVal e As EventArgs)
        ' A cancelled Lisp expression also clears CurProcess, so an SSINSTPS started from Lisp and
        ' then cancelled stops collecting.
        CurProcess = ""
        CurLispCommand = ""
    End Sub
    ' ------------------------------------------------------------------------------
    ' ---  Génère les commandes POPBOX
    ' ------------------------------------------------------------------------------
    <CommandMethod("SSEUMENU")> _
    Public Sub CmdMenu()
        ' Reloads the menu from the support root folder, with no licence check.
        Dim RacineSspPath As String = CsFileFolder.GetRacineSupportFolderPath()
        CsAcMenu.LoadMenu("SSCVSEUNET", "SSCVSEUNET", RacineSspPath)
    End Sub
    ' ------------------------------------------------------------------------------
    '---  Charge les Options Eaux usées
    '
    <CommandMethod("SSOPTPRTPE")> _
    Public Sub CmdOptPrTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        ' The form is created only when none exists. Its Closed handler sets the field back to
        ' Nothing, so the next run builds a fresh form. The server DataSet is assigned on every
        ' run, so the form always shows the server's current data.
        If ObjOptPrTpe Is Nothing Then
            ObjOptPrTpe = New CFOptPrTpe
            AddHandler ObjOptPrTpe.Closed, New EventHandler(AddressOf ObjOptPrTpe_Closed)
        End If
        With ObjOptPrTpe

            .FormShowMode = frmShowMode.ShowDoIdle
            .DataSet_Datas = ObjAcDatasServer.DataSetDatas
            .StartPosition = FormStartPosition.CenterParent

        End With
        If ObjOptPrTpe IsNot Nothing Then
            ' ShowModalDialog blocks until the form closes. Saving happens during that time
            ' through the form's DataUpdated event.
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjOptPrTpe)
        End If
    End Sub
    ' -----------------------------------------------------------
    Private Sub ObjOptPrTpe_Closed(ByVal sender As Object, ByVal e As EventArgs)
        ObjOptPrTpe = Nothing
    End Sub
    ' ----------------------------------------------------------
    Private Sub ObjOptPrTpe_DataUpdated(ByVal sender As Object, ByVal e As UpdateDataEndEventArgs) Handles ObjOptPrTpe.DataUpdated
        ' User changes are merged into the server DataSet before Update_Prp_EUTpe writes
        ' them. The error flag and counts are copied back onto e so the form can report the
        ' outcome. Because ex is declared with the AutoCAD type, only AutoCAD runtime
        ' exceptions are caught.
        Dim ex As Autodesk.AutoCAD.Runtime.Exception
        Dim ustat As UpdateDataEndStatus
        Dim SupStatus As UpdateDataEndStatus

        Try
            'Crée une copie du DataSet contenant les changements que l'utilisateur 
            'a fait dans les contrôles graphiques et la regroupe (Merge) avec le Dataset du  DataServer 
            ObjAcDatasServer.DataSetDatas.Merge(e.DataSetChange)

            ' The counts are copied to e only when Merge and Update_Prp_EUTpe complete without an
            ' AutoCAD exception. After such an exception, e keeps whatever values it already had.
            ustat = ObjAcDatasServer.Update_Prp_EUTpe()
            If ustat.UpdateError Then
                e.UpdateError = True
            Else
                e.UpdateError = False
            End If
            e.DatasAdded = ustat.DatasAdded
            e.DatasDeleted = ustat.DatasDeleted
            e.DatasModified = ustat.DatasModified

        Catch ex
            MessageBox.Show("Erreur lors de l'enregistrement des Calibrages !." & vbCrLf & ex.Message, _
                "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally

        End Try

    End Sub
    ' ------------------------------------------------------------------
    ' Insert un Tuyau PE
    ' ------------------------------------------------------------------
    <CommandMethod("SSINSTPE")> _
    Public Sub CmdInsertTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        ' The transaction covers the whole command and is committed even when the user cancels the
        ' type prompt. If the pipe definition cannot be obtained from TPE_DEF_EXTFILENAME in the
        ' support folder, the transaction is disposed and nothing is prompted.
        Dim mDatabase As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = mDatabase.TransactionManager.StartTransaction()

        Dim TypePe As EuPeTypePe

        Dim Cancelled As Boolean

        Dim FilePath As String = CsFileFolder.GetRacineSupportFolderPath()
        If CsDynBlocks.GetDynBlocExt(FilePath, TPE_DEF_EXTFILENAME, TPE_DEF_BLOCKNAME, True, True).IsValid = False Then
            Tr.Dispose()
            Exit Sub
        End If
        TypePe = EuPeTypePe.None
        Try
            'Demande de saisir le Type de Tuyau
            Dim Pkr As New PromptKeywordOptions(ControlChars.CrLf & "Type de Tuyau : ")
            Pkr.Keywords.Add("Pe")
            Pkr.Keywords.Add("Silent")
            Pkr.Keywords.Add("Defaut")
            ' The default keyword is the type chosen last in this session. Choosing "Defaut"
            ' matches neither case, so TypePe stays None and DefTpeType is unchanged. SetInsertTpe
            ' then runs with None and automatic detection off.
            Pkr.Keywords.Default = DefTpeType
            Pkr.AllowNone = True
            Dim Pkr_Result As PromptResult
            Pkr_Result = Ed.GetKeywords(Pkr)
            Select Case Pkr_Result.Status
                Case PromptStatus.Cancel
                    Cancelled = True
                Case PromptStatus.OK
                    Select Case Pkr_Result.StringResult
                        Case "Pe"
                            TypePe = EuPeTypePe.Pe
                            DefTpeType = "Pe"
                        Case "Silent"
                            TypePe = EuPeTypePe.PeSilent
                            DefTpeType = "Silent"
                    End Select
            End Select

            ' Only a Cancel status skips insertion; any other status reaches SetInsertTpe with
            ' whatever TypePe holds.
            If Cancelled = False Then
                SetInsertTpe(TypePe, True, False)
            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSINSTPE Error" & vbCrLf & ex.Message, "SSINSTPE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
            ' A failed insert drops the shared ObjEuTpeInsert, so no later code works on a
            ' half-built instance.
            ObjEuTpeInsert = Nothing

        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try

    End Sub
    ' ------------------------------------------------------------------
    ' Insert un Tuyau PE
    ' ------------------------------------------------------------------
    <CommandMethod("SSINSTPEP")> _
    Public Sub CmdInsertTpeP()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim FilePath As String = CsFileFolder.GetRacineSupportFolderPath()
        ' Uses the definition already in the drawing when there is one, and loads it from the
        ' support folder only when it is missing. Then a PE pipe is inserted together with its
        ' label.
        Dim IdBlk As ObjectId = CsBlocks.GetBlockId(TPE_DEF_BLOCKNAME)
        If IdBlk.IsValid = False Then
            IdBlk = CsDynBlocks.GetDynBlocExt(FilePath, TPE_DEF_EXTFILENAME, TPE_DEF_BLOCKNAME, True, True)
        End If
        If IdBlk.IsValid Then
            SetInsertTpe(EuPeTypePe.Pe, True, False)
        End If

    End Sub
    ' ------------------------------------------------------------------
    ' Insert un Tuyau PE
    ' ------------------------------------------------------------------
    <CommandMethod("SSINSTPES")> _
    Public Sub CmdInsertTpeS()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim FilePath As String = CsFileFolder.GetRacineSupportFolderPath()
        ' Works like SSINSTPEP but inserts the PeSilent type.
        Dim IdBlk As ObjectId = CsBlocks.GetBlockId(TPE_DEF_BLOCKNAME)
        If IdBlk.IsValid = False Then
            IdBlk = CsDynBlocks.GetDynBlocExt(FilePath, TPE_DEF_EXTFILENAME, TPE_DEF_BLOCKNAME, True, True)
        End If
        If IdBlk.IsValid Then
            SetInsertTpe(EuPeTypePe.PeSilent, True, False)
        End If

    End Sub
    ' ------------------------------------------------------------------
    ' Insert un Tuyau PE Prolongation Automatique
    ' ------------------------------------------------------------------
    <CommandMethod("SSINSTPEAUTO")> _
    Public Sub CmdInsertTpeAuto()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim FilePath As String = CsFileFolder.GetRacineSupportFolderPath()
        Dim IdBlk As ObjectId = CsBlocks.GetBlockId(TPE_DEF_BLOCKNAME)
        If IdBlk.IsValid = False Then
            IdBlk = CsDynBlocks.GetDynBlocExt(FilePath, TPE_DEF_EXTFILENAME, TPE_DEF_BLOCKNAME, True, True)
        End If
        If IdBlk.IsValid Then
            ' Passes None with TypePeAuto set, which leaves the pipe type to CsEuTpeInsert. When
            ' no definition can be found, the command is broken off with UserBreak and a _CANCEL
            ' sent to the command line.
            SetInsertTpe(EuPeTypePe.None, True, True)
        Else
            HostApplicationServices.Current.UserBreak()
            Ed.Command("_CANCEL")
        End If

    End Sub
    ' ------------------------------------------------------------------
    ' Insert un Tuyau PE et son étiquette
    ' ------------------------------------------------------------------
    Public Sub SetInsertTpe(ByVal TypePe As EuPeTypePe, ByVal InstEti As Boolean, ByVal DetectTypePe As Boolean)
        ' The current DYNMODE and DYNPROMPT are saved as absolute values. For example, a DYNMODE
        ' of -3 is saved, and later restored, as 3.
        Dim DynMode As Integer = Math.Abs(CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("DYNMODE")))
        Dim DynPrompt As Integer = Math.Abs(CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("DYNPROMPT")))
        ' Both variables are forced to 1 for the insertion and restored in the Finally block,
        ' whether the insert succeeds, fails or is cancelled.
        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("DYNMODE", 1)
        Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("DYNPROMPT", 1)

        Dim hr As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        Try
            ' A new CsEuTpeInsert is built on every call and kept in the Shared ObjEuTpeInsert.
            ' m_EuTpeIds goes in before the insert and is read back only after InsertTpe returns
            ' True, so the class keeps the collection as CsEuTpeInsert left it.
            ObjEuTpeInsert = New CsEuTpeInsert(CurPrfType)
            With ObjEuTpeInsert
                .TypePeAuto = DetectTypePe
                .TypePe = TypePe
                .EuTpeIdsColl = m_EuTpeIds
                ' CadNormEU is refreshed before it is handed over, so the insertion uses its
                ' current layer settings.
                CsAcAppTools.CadNormEU.Refresh()
                .CadNormEuLayers = CsAcAppTools.CadNormEU
                If .InsertTpe() Then
                    .UpdateTpeInfos()
                    m_EuTpeIds = .EuTpeIdsColl
                    If InstEti Then
                        ' The label uses the instance's TypePe as it stands after InsertTpe, not
                        ' the argument passed in; in automatic mode the two can differ.
                        ' InsertTpeEti links the label to the new pipe block.
                        If CsEuTpeEti.InsertEti(.TypePe) Then
                            CsEuTpeEti.InsertTpeEti(.PrTpeBlock.ObjectId, CsAcAppTools.CadNormEU)
                        End If
                    End If
                End If
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SetInsertTpe Error" & vbCrLf & ex.Message, "SetInsertTpe", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ObjEuTpeInsert = Nothing
        Finally
            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("DYNMODE", DynMode)
            Autodesk.AutoCAD.ApplicationServices.Core.Application.SetSystemVariable("DYNPROMPT", DynPrompt)
        End Try

    End Sub
    ' ------------------------------------------------------------------
    '   Affiche une liste des Tuyaux Pe du Dwg
    ' ------------------------------------------------------------------
    <CommandMethod("SSGETLSTPRTPE")> _
    Public Sub GetLstPrTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim TpeInfosFrm As New CFAcEtiEu
        ' The dialog is shown again until it closes with OK or Cancel. After Retry, the user picks
        ' objects on screen; a non-empty pick replaces SelObjIds, while an empty pick reopens the
        ' dialog with the previous selection. Any result other than OK, Retry or Cancel simply
        ' reopens it.
        Do
            TpeInfosFrm.ShowDialog()
            Select Case TpeInfosFrm.DialogResult
                Case DialogResult.OK
                    Exit Do

                Case DialogResult.Retry
                    Dim SelObjIds As ObjectIdCollection = CsGetEntity.GetSelection(ControlChars.CrLf & "Sélectionnez des Objets : ")
                    If SelObjIds.Count > 0 Then
                        TpeInfosFrm.SelObjIds = SelObjIds
                    End If
            End Select
        Loop While TpeInfosFrm.DialogResult <> DialogResult.OK _
                    And TpeInfosFrm.DialogResult <> DialogResult.Cancel

        TpeInfosFrm = Nothing

    End Sub
    ' ------------------------------------------------------------------
    '   Affiche les Infos d'un Tuyau en barres 
    ' ------------------------------------------------------------------
    <CommandMethod("SSGETTPEINFOS")> _
    Public Sub GetTpeInfos()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        ' The transaction is only needed to open the label for highlighting, and it is committed
        ' even when nothing was selected.
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction

        Try
            Dim TpeId As ObjectId = CsGetEntity.SelectBlock(ControlChars.CrLf & "Sélectionnez un Tuyeau Pe : ", "SSDYNTUPE")

            ' Nothing is printed unless the picked id is valid and the entity is neither erased
            ' nor erased through its owner.
            If TpeId.IsValid And TpeId.IsErased = False And TpeId.IsEffectivelyErased = False Then

                ' Every field shown comes from the pipe's xrecord through GetXrdTpeInfos. The
                ' handles are printed as their raw numeric values.
                Dim TpeInfos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(TpeId)

                Ed.WriteMessage(vbCrLf & "Nom du Symbole : " & TpeInfos.SymboleName)
                Ed.WriteMessage(vbCrLf & "Dossier du Symbole : " & TpeInfos.SymbolePath)
                Ed.WriteMessage(vbCrLf)
                Ed.WriteMessage(vbCrLf & "Désignation : " & TpeInfos.Désignation)
                Ed.WriteMessage(vbCrLf & "Diamètre : " & TpeInfos.Diamètre.ToString)
                Ed.WriteMessage(vbCrLf & "No Troncon  : " & TpeInfos.NoTroncon.ToString)
                Ed.WriteMessage(vbCrLf & "Longueur : " & TpeInfos.Longueur.ToString)
                Ed.WriteMessage(vbCrLf & "Qte: " & TpeInfos.Qte.ToString)
                Ed.WriteMessage(vbCrLf & "Tarif: " & TpeInfos.Tarif)
                Ed.WriteMessage(vbCrLf & "No Article : " & TpeInfos.NoArticle)
                Ed.WriteMessage(vbCrLf & "ObjectType: " & TpeInfos.ObjectType)
                Ed.WriteMessage(vbCrLf & "ScaleUnits: " & TpeInfos.ScaleUnits.ToString)
                Ed.WriteMessage(vbCrLf)
                Ed.WriteMessage(vbCrLf & "Etiquette Id : " & TpeInfos.HandleEti.ToString)
                Ed.WriteMessage(vbCrLf & "Tuyau Id : " & TpeInfos.HandleTpe.ToString)
                Ed.WriteMessage(vbCrLf & "Union 1 Id : " & TpeInfos.HandleUn1.ToString)
                Ed.WriteMessage(vbCrLf & "Union 2 Id : " & TpeInfos.HandleUn2.ToString)
                Ed.WriteMessage(vbCrLf)
                Ed.WriteMessage(vbCrLf & "TypePe: " & TpeInfos.TypePe.ToString)
                Ed.WriteMessage(vbCrLf & "TypeSoudure1: " & TpeInfos.TypeSoudure1.ToString)
                Ed.WriteMessage(vbCrLf & "TypeSoudure2: " & TpeInfos.TypeSoudure2.ToString)
                Ed.WriteMessage(vbCrLf)
                Ed.WriteMessage(vbCrLf & "PtSoudure1 : " & PointToString(TpeInfos.PtSoudure1))
                Ed.WriteMessage(vbCrLf & "PtSoudure2 : " & PointToString(TpeInfos.PtSoudure2))

                ' The label's stored handle is turned back into an id. Highlight only marks the
                ' label on screen without changing it; if the label is missing or erased, a
                ' message box appears instead.
                Dim EtiId As ObjectId = CsObjectId.HandleToObjectId(TpeInfos.HandleEti)
                If EtiId.IsValid And EtiId.IsErased = False Then
                    Dim Ent As Entity = Tr.GetObject(EtiId, OpenMode.ForRead, False)
                    Ent.Highlight()
                Else
                    MessageBox.Show("Aucune Etiquette !...", "Etiquette Tuyau", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSGETTPEINFOS Error" & vbCrLf & ex.Message, "SSGETTPEINFOS", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' -------------------------------------------------------------------------
    Public Shared Function PointToString(ByVal p As Point3d) As String
        ' Formats each coordinate with RealString, giving for example (12.346, 3, 0.5) as
        ' "(12.35,3,0.5)".
        Return ([String].Format("({0},{1},{2})", RealString(p.X), RealString(p.Y), RealString(p.Z)))
    End Function
    ''' <summary>
    ''' Rounds to at most two decimals and drops trailing zeros. The invariant culture keeps the
    ''' decimal point as "." even where the system uses a comma, so the comma-separated point text
    ''' stays unambiguous.
    ''' </summary>
    Public Shared Function RealString(ByVal a As Double) As String
        Return (a.ToString("0.##", System.Globalization.CultureInfo.InvariantCulture))
    End Function
    ' ------------------------------------------------------------------
    '   Change le No de Troncon d'un Tuyau 
    ' ------------------------------------------------------------------
    <CommandMethod("SSCHANGETRONCON")> _
    Public Sub CmdChangeNoTroncon()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim Cancelled As Boolean
        Dim NewNoTroncon As Int32

        Try
            ' Using disposes the transaction on every path. An exception skips Commit, and
            ' disposing an uncommitted AutoCAD transaction rolls back its changes.
            Using Tr
                Dim SelPrtpeId As ObjectId = CsGetEntity.SelectBlock(ControlChars.CrLf & "Sélectionnez un Tuyeau Pe : ", "SSDYNTUPE")
                If SelPrtpeId.IsValid And SelPrtpeId.IsErased = False And SelPrtpeId.IsEffectivelyErased = False Then

                    Dim PrTpeInfos As TpeInfosItem = CsEuTpeXrecord.GetXrdTpeInfos(SelPrtpeId)
                    ' Zero and negative numbers are refused, so pipe numbers start at 1. Pressing
                    ' Enter accepts DefaultValue, which is the current number and is therefore
                    ' treated as a cancel below.
                    Dim Pki As New PromptIntegerOptions(ControlChars.CrLf & "No de Troncon : ")
                    With Pki
                        .AllowArbitraryInput = False '** default False
                        .AllowNegative = False '** default True
                        .AllowNone = False    '** default False
                        .AllowZero = False    '** default True
                        .UseDefaultValue = True     '** default False
                        .DefaultValue = PrTpeInfos.NoTroncon
                    End With

                    Dim IntegerResult As PromptIntegerResult = Ed.GetInteger(Pki)
                    Select Case IntegerResult.Status
                        Case PromptStatus.OK
                            NewNoTroncon = IntegerResult.Value
                            ' Keeping the same number, or answering anything but Yes to the
                            ' duplicate warning, cancels the change. The warning's default button
                            ' is No.
                            If NewNoTroncon = PrTpeInfos.NoTroncon Then
                                Cancelled = True
                            Else
                                If ExistNoTroncon(NewNoTroncon) Then
                                    If MessageBox.Show("Ce Numéro de troncon existe déjà !." & vbCrLf & "Voulez-vous quand même le changer ?.", _
                                    "Change le No de troncon", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
                                        Cancelled = True
                                    End If
                                End If
                            End If
                        Case PromptStatus.Cancel
                            NewNoTroncon = PrTpeInfos.NoTroncon
                            Cancelled = True
                    End Select
                    If Cancelled = False Then
                        ' The whole TpeInfosItem read earlier is written back with only NoTroncon
                        ' changed. Once the command ends, CmdEnded's SSCHANGETRONCON case runs
                        ' UpdateTpe and UpdateCpe.
                        PrTpeInfos.NoTroncon = NewNoTroncon
                        CsEuTpeXrecord.SetXrdTpeInfos(SelPrtpeId, PrTpeInfos)
                        Dim SelEtiId As ObjectId = CsObjectId.HandleToObjectId(PrTpeInfos.HandleEti)
                        If SelEtiId.IsValid And SelEtiId.IsErased = False Then
                            Dim Ent As Entity = Tr.GetObject(SelEtiId, OpenMode.ForRead, False)

                        End If
                    End If
                End If
                Tr.Commit()
            End Using

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSCHANGETRONCON Error" & vbCrLf & ex.Message, "SSCHANGETRONCON", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ' ------------------------------------------------------------------
    '   Verifie si le  No de Troncon d'un Tuyau existe deja
    ' ------------------------------------------------------------------
    Public Function ExistNoTroncon(ByVal NoTroncon As Int32) As Boolean
        Dim PrTpeId As ObjectId
        Dim TpeInfos As TpeInfosItem

        ' As a side effect, m_EuTpeIds is replaced by every pipe reference in the drawing. The
        ' loop keeps scanning after a match. Any exception ends the scan and returns what was
        ' found so far, and a drawing with no pipes returns False.
        m_EuTpeIds = CsBlocks.ListBlocks("SSDYNTUPE", True)
        Try
            If m_EuTpeIds.Count > 0 Then
                For Each PrTpeId In m_EuTpeIds
                    If PrTpeId.IsValid And PrTpeId.IsErased = False And PrTpeId.IsEffectivelyErased = False Then
                        TpeInfos = CsEuTpeXrecord.GetXrdTpeInfos(PrTpeId)
                        If TpeInfos.NoTroncon = NoTroncon Then
                            ExistNoTroncon = True
                        End If
                    End If
                Next
            End If
        Catch ex As System.Exception
        End Try

    End Function
    ' ------------------------------------------------------------------
    '  Tri les No de Troncon sans modifier les infos des tuyaux
    ' ------------------------------------------------------------------
    <CommandMethod("SSEUTPESORT")> _
    Public Sub EuTpeSort()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim Cancelled As Boolean
        Dim LastKeyword As Boolean
        Dim EuTpeSortOptions As TellaLia.EuTpeSort

        Try

            ' The first prompt picks the scope ("Tous" or "Select"), the second picks the sort
            ' key, and the third picks the first number. Cancelling any of them skips
            ' SortNoTroncon, but the transaction is still committed.
            Dim SelTypeKeywords As New PromptKeywordOptions(ControlChars.CrLf & "Type de sélection : ")
            SelTypeKeywords.Keywords.Add("Tous")
            SelTypeKeywords.Keywords.Add("Select")
            SelTypeKeywords.Keywords.Default = DefSelSortEuTpe
            SelTypeKeywords.AllowNone = True

            Dim SelTypeResult As PromptResult = Ed.GetKeywords(SelTypeKeywords)
            Select Case SelTypeResult.Status
                Case PromptStatus.Cancel
                    Cancelled = True
                Case PromptStatus.OK
                    Select Case SelTypeResult.StringResult
                        Case "Tous"
                            ' LastKeyword carries the scope choice to SortNoTroncon: False for
                            ' "Tous", True for "Select".
                            LastKeyword = False
                            DefSelSortEuTpe = "Tous"
                        Case "Select"
                            LastKeyword = True
                            DefSelSortEuTpe = "Select"
                    End Select
            End Select

            If Cancelled = False Then

                Dim SortKeywords As New PromptKeywordOptions(ControlChars.CrLf & "Trier par  : ")
                With SortKeywords
                    .Keywords.Add("Troncon")
                    .Keywords.Add("Diamètre")
                    .Keywords.Add("Handle")
                    .Keywords.Default = DefSortEuTpe
                    .AllowNone = True
                End With

                Dim SortTypeResult As PromptResult = Ed.GetKeywords(SortKeywords)
                Select Case SortTypeResult.Status
                    Case PromptStatus.Cancel
                        Cancelled = True
                    Case PromptStatus.OK
                        Select Case SortTypeResult.StringResult
                            Case "Troncon"
                                EuTpeSortOptions = TellaLia.EuTpeSort.NoTroncon
                                DefSortEuTpe = "Troncon"
                            Case "Diamètre"
                                EuTpeSortOptions = TellaLia.EuTpeSort.Diamètre
                                DefSortEuTpe = "Diamètre"
                            Case "Handle"
                                EuTpeSortOptions = TellaLia.EuTpeSort.Handle
                                DefSortEuTpe = "Handle"
                        End Select
                End Select
            End If
            If Cancelled = False Then

                Dim Pki As New PromptIntegerOptions(ControlChars.CrLf & "Début de la numérotation : ")
                With Pki
                    .AllowArbitraryInput = False '** default False
                    .AllowNegative = False '** default True
                    .AllowNone = False    '** default False
                    .AllowZero = False    '** default True
                    .UseDefaultValue = True     '** default False
                    .DefaultValue = 1
                End With

                Dim IntegerResult As PromptIntegerResult = Ed.GetInteger(Pki)
                Select Case IntegerResult.Status
                    Case PromptStatus.Cancel
                        Cancelled = True
                    Case PromptStatus.OK
                        ' The start number defaults to 1, and zero or negative values are refused.
                        ' Sorting and renumbering are done entirely by CsEuTpeUtils.SortNoTroncon.
                        CsEuTpeUtils.SortNoTroncon(IntegerResult.Value, LastKeyword, EuTpeSortOptions)
                End Select

            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSEUTPESORT Error" & vbCrLf & ex.Message, "SSEUTPESORT", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try

    End Sub
    ' ------------------------------------------------------------------
    '   Modifie le No de Troncon d'un Tuyau sans modifier les infos
    ' ------------------------------------------------------------------
    <CommandMethod("SSTPETRONCON")> _
    Public Sub SetTpeTroncon()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        '
        Dim NewNoTroncon As Int32

        Try
            Dim SelTpeId As ObjectId = CsGetEntity.SelectBlock(ControlChars.CrLf & "Sélectionnez un Tuyeau Pe : ", "SSDYNTUPE")
            If SelTpeId.IsValid And SelTpeId.IsErased = False And SelTpeId.IsEffectivelyErased = False Then

                ' The shared ObjEuTpeInsert is loaded from the picked pipe, and its current
                ' NoTroncon becomes the prompt default. Unlike SSCHANGETRONCON, there is no
                ' duplicate check and no shortcut for an unchanged number: any OK answer is
                ' written through UpdateTpeInfos.
                ObjEuTpeInsert = New CsEuTpeInsert(SelTpeId, CurPrfType)

                Dim Pki As New PromptIntegerOptions(ControlChars.CrLf & "Spécifiez le No du Troncon : ")
                With Pki
                    .AllowArbitraryInput = False '** default False
                    .AllowNegative = False '** default True
                    .AllowNone = False    '** default False
                    .AllowZero = False    '** default True
                    .UseDefaultValue = True     '** default False
                    .DefaultValue = ObjEuTpeInsert.NoTroncon
                End With

                Dim IntegerResult As PromptIntegerResult = Ed.GetInteger(Pki)
                If IntegerResult.Status = PromptStatus.OK Then
                    NewNoTroncon = IntegerResult.Value
                    With ObjEuTpeInsert
                        .NoTroncon = NewNoTroncon
                        .UpdateTpeInfos()
                    End With
                End If

            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSGETPrTpe Error" & vbCrLf & ex.Message, "SSGETPrTpe", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If

        End Try

    End Sub
    <CommandMethod("SSEUTPEREFRESH")> _
    Public Sub EuTpeRefresh()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim TpeInfos As TpeInfosItem
        Dim PrTpeId As ObjectId
        Dim PrTpeIdsColl As ObjectIdCollection

        Dim TpeInfosColl As New ArrayList
        Try
            ' There are two passes. The first reads the xrecord of every live pipe and keeps only
            ' those whose NoTroncon is above 0. The second turns each kept item's HandleTpe back
            ' into an id and rewrites that pipe's data. The message reports the count from the
            ' first pass.
            PrTpeIdsColl = CsBlocks.ListBlocks("SSDYNTUPE", True)
            Dim EuTpeInsert As New CsEuTpeInsert(CurPrfType)
            If PrTpeIdsColl.Count > 0 Then
                For Each PrTpeId In PrTpeIdsColl
                    If PrTpeId.IsValid And PrTpeId.IsErased = False And PrTpeId.IsEffectivelyErased = False Then
                        TpeInfos = CsEuTpeXrecord.GetXrdTpeInfos(PrTpeId)
                        If TpeInfos.NoTroncon > 0 Then
                            TpeInfosColl.Add(TpeInfos)
                        End If
                    End If
                Next
                If TpeInfosColl.Count > 0 Then
                    For Each TpeInfos In TpeInfosColl
                        ' This pass uses the handle stored in the pipe's data rather than PrTpeId,
                        ' so the pipe that gets updated is the one named by that handle.
                        Dim TpeId As ObjectId = CsObjectId.HandleToObjectId(TpeInfos.HandleTpe)
                        If TpeId.IsValid And TpeId.IsErased = False Then
                            Dim EuTpeI As New CsEuTpeInsert(TpeId, CurPrfType)
                            EuTpeI.UpdateTpeInfos()
                        End If
                    Next
                End If
            End If
            Ed.WriteMessage(TpeInfosColl.Count.ToString & " Objet(s) mis à jour...")
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("SSEUTPEREFRESH Error" & vbCrLf & ex.Message, "SSEUTPEREFRESH", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' ------------------------------------------------------------------
    '   Mise à Jour de la Liste des Tuyaux après chgt de tarif
    ' ------------------------------------------------------------------
    <CommandMethod("SSMAJEUTPE")> _
    Public Sub CmdMajEuTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        ' ModifiedBlkIds is replaced with every pipe reference so that UpdateTpe processes them
        ' all, for example after a tariff change. UpdateTpe runs before UpdateCpe because
        ' UpdateCpe empties the collection when it finishes.
        ModifiedBlkIds = CsBlocks.ListBlocks("SSDYNTUPE", True)
        If ModifiedBlkIds.Count > 0 Then
            UpdateTpe()
            UpdateCpe()
            ModifiedBlkIds.Clear()
        End If
    End Sub
    ' -------------------------------------------------------------------------
    '   Ajuste l'échelle des Etiquettes Structure
    ' -------------------------------------------------------------------------
    <CommandMethod("SSECHETITPE")> _
    Public Sub CmdEchEtiTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim Cancelled As Boolean
        Dim EchelleEti As Double

        ' The default comes from LastEchEti; if that is not set, from EchelleEti; and if neither
        ' is set, 2.0.
        Dim Pdo_Eche As New PromptDoubleOptions(vbCrLf & "Echelle de l'étiquette")
        With Pdo_Eche
            .UseDefaultValue = True
            .AllowNegative = False
            .AllowNone = True
            .AllowZero = False
            .DefaultValue = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPRFPE", "LastEchEti", _
                                    CsRegistre.GetRegDouble(RegRootKey.CurrentUser, "SSPRFPE", "EchelleEti", 2.0#, False), False)
        End With
        Dim Pdr_Echel As PromptDoubleResult = Ed.GetDouble(Pdo_Eche)
        Select Case Pdr_Echel.Status
            Case PromptStatus.Cancel, PromptStatus.Error, PromptStatus.None
                Cancelled = True
            Case PromptStatus.OK
                EchelleEti = Pdr_Echel.Value
        End Select
        If Cancelled = False Then
            ' Every label drawn with the pipe label style is rescaled. The value is saved as
            ' LastEchEti even when no label was found, and the message then says so.
            Dim MlrefColl As ObjectIdCollection = MajMleaderTpe(EchelleEti)
            CsRegistre.SetRegDouble(RegRootKey.CurrentUser, _
                                    "SSPRFPE", _
                                    "LastEchEti", _
                                    EchelleEti, False)
            If MlrefColl.Count > 0 Then
                Ed.WriteMessage(vbCrLf & [String].Format("{0} étiquette(s) mis à jour...", MlrefColl.Count.ToString))
            Else
                Ed.WriteMessage(vbCrLf & "Aucune étiquette mis à jour...")
            End If
        End If

    End Sub
    ' -------------------------------------------------------------------------
    '   Mise à jour des options avec Etiquettes
    ' -------------------------------------------------------------------------
    <CommandMethod("SSMAJOPTEUTPE")> _
    Public Sub CmdMajOptEuTpe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim TpeBlkIds As ObjectIdCollection = CsBlocks.ListBlocks("SSDYNTUPE", True)
        Dim EchQ As Double
        Dim OptViewCote As Integer
        Dim PosCote As Double
        Dim IdBlk As ObjectId
        Dim DynPropsColl As DynBlockPropertyColl

        If TpeBlkIds.Count > 0 Then
            ' With an OptViewCote of 0, COTE is set to COT_Z; any other value, including the
            ' default 1, sets NO_COT_Z.
            OptViewCote = CsRegistre.GetRegDWORD(RegRootKey.CurrentUser, _
                                                      "SSPRFPE", _
                                                      "OptViewCote", 1, False)

            PosCote = Convert.ToDouble(CsRegistre.GetRegSZ(RegRootKey.CurrentUser, _
                                                                "SSPRFPE", _
                                                                "DistanceCote", _
                                                                "30", _
                                                                False))
            DynPropsColl = New DynBlockPropertyColl
            For Each IdBlk In TpeBlkIds
                Dim DynProp As New DynBlockProperty
                With DynProp
                    .PropertyName = "COTE"
                    If OptViewCote = 0 Then
                        .Value = PrTpeWiewCote.COT_Z.ToString
                    Else
                        .Value = PrTpeWiewCote.NO_COT_Z.ToString
                    End If
                End With
                DynPropsColl.Add(DynProp)
                CsInsertDynBlock.SetBlockDynProperty(IdBlk, DynPropsColl)
            Next
            ' Setting the dynamic property can itself be recorded by ObjModified. Emptying
            ' ModifiedBlkIds keeps those writes out of the next UpdateTpe and UpdateCpe run.
            ModifiedBlkIds.Clear()
        End If
        ' Labels are rescaled with EchelleEti (default 2.0), not the LastEchEti used by
        ' SSECHETITPE, and this happens even when the drawing has no pipes.
        EchQ = CsRegistre.GetRegDouble(RegRootKey.CurrentUser, _
                                        "SSPRFPE", _
                                        "EchelleEti", 2.0#, False)
        Dim MlrefColl As ObjectIdCollection = MajMleaderTpe(EchQ)

    End Sub
    ' -------------------------------------------------------------------------
    '   Mise à jour des Multileaders sélectionnés
    '   et appliquer le style SSPRTPE
    ' -------------------------------------------------------------------------
    Private Function MajMleaderTpe(ByVal ScaleEti As Double) As ObjectIdCollection
        ' Covers model space only, and only MLeaders whose style is MLEADER_PRTPE_STYLENAME.
        ' Entities are read, and only those labels are opened for write.
        Dim Ret As New ObjectIdCollection
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()

        Try
            Using Tr
                Dim Bt As BlockTable = Tr.GetObject(Db.BlockTableId, OpenMode.ForRead)
                Dim BtModel As BlockTableRecord = Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForRead)

                For Each ObjId As ObjectId In BtModel
                    If ObjId.IsErased = False And ObjId.IsValid Then
                        Dim Ent As Entity = Tr.GetObject(ObjId, OpenMode.ForRead, False)
                        If TypeOf Ent Is MLeader Then
                            Dim Mldr As MLeader = Ent
                            ' The style name comparison ignores case. After UpgradeOpen, the label
                            ' is rescaled and its earlier BlockPosition is written back, so the
                            ' block ends where it was. An AutoCAD exception leaves Commit
                            ' unreached, so Using rolls back every change, yet Ret still lists the
                            ' labels handled before the error.
                            If CType(Tr.GetObject(Mldr.MLeaderStyle, OpenMode.ForRead, False), MLeaderStyle).Name = MLEADER_PRTPE_STYLENAME Then
                                Mldr.UpgradeOpen()
                                Dim Pos As Point3d = Mldr.BlockPosition
                                Mldr.Scale = ScaleEti
                                Mldr.BlockPosition = Pos
                                Ret.Add(ObjId)
                            End If
                        End If
                    End If
                Next
                Tr.Commit()
            End Using
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage("MajMleaderTpe *Error*")
        End Try
        Return Ret
    End Function
    ' ------------------------------------------------------------------
    '  --- Insère les Ref Point
    ' ------------------------------------------------------------------
    <CommandMethod("SSINSTPS")> _
    Public Sub InsertPts()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        ' The definition is loaded from the application path and then inserted interactively.
        ' Because CmdWillStart set CurProcess for SSINSTPS, ObjectAppended collects the new
        ' references. The Finally block clears CurProcess before CmdEnded runs, so CmdEnded's
        ' SSINSTPS case relies only on the ids already in AppendedObjIds.
        Dim hr As Double = LorbeNia.CsAcFunctions.GetScaleFactor()

        Dim BlkName As String = PTS_DEF_BLOCKNAME
        Dim Pk_IdPts As ObjectId = CsBlocks.GetBlockFile(CsFileFolder.GetAppPath(), BlkName)

        Try
            If Pk_IdPts.IsValid Then
                Dim InsertOpt As New CsInsertOptions("", BlkName)
                With InsertOpt
                    .LayerName = ""
                    .ScaleFactor = 1.0
                    .Rotate = True
                    .Mirror = False
                    .Explode = False
                    ' Whether the insertion may take a Z position is read from the registry, and
                    ' it stays off when the value is absent.
                    .EnabledPosZ = CsRegistre.GetRegBOOL(RegRootKey.CurrentUser, "SSINSERT", "EnabledPositionZ", False)
                End With
                CsInsertDynBlock.InsertDynBlock(InsertOpt)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Insert PTS Error*")

        Finally
            CurProcess = ""
        End Try

    End Sub
    '
    Private Sub SetInsertPts()
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction
        Dim LayerOk As Boolean
        Dim LayerName As String
        Dim LayerColor As Int16
        Dim IdEnt As ObjectId
        ' The transaction is started only when there are reference points to move.
        If AppendedObjIds.Count > 0 Then
            Tr = Db.TransactionManager.StartTransaction()

            LayerName = "SSYM_REFPOINTS"
            LayerColor = 7
            ' An existing layer is made current through ActiveLayerName. A missing one is created
            ' with color index 7 and the Continuous linetype. If creation fails, LayerOk stays
            ' False and the references keep their own layer.
            If CsLayers.ExistLayer(LayerName) Then
                CsLayers.ActiveLayerName(LayerName)
                LayerOk = True
            Else
                Dim ColorLayer As New LayerItem
                With ColorLayer
                    .LayerName = LayerName
                    .Freeze = False
                    .LayerOn = True
                    .Lock = False
                    .ColorIndex = LayerColor
                    .LineType = "Continuous"
                    .ColorBitmap = Nothing
                End With
                LayerOk = CsLayers.SetLayers(ColorLayer, True)
            End If
            Try
                ' Each id is opened for write. Erased ids and entities that are not block
                ' references are skipped. Last3DPoint and LastObjectId end up describing the last
                ' valid reference in collection order.
                For Each IdEnt In AppendedObjIds
                    If IdEnt.IsValid And IdEnt.IsErased = False Then
                        Dim Ent As Object = Tr.GetObject(IdEnt, OpenMode.ForWrite, False)
                        If TypeOf Ent Is BlockReference Then
                            Dim Bref As BlockReference = Ent
                            If LayerOk Then
                                Bref.Layer = LayerName
                            End If
                            Last3DPoint = Bref.Position
                            LastObjectId = Bref.ObjectId
                        End If
                    End If
                Next
                Tr.Commit()
            Catch ex As Autodesk.AutoCAD.Runtime.Exception
                Ed.WriteMessage("Error SetInsertPts")
                Tr.Abort()

            Finally
                If Tr IsNot Nothing Then
                    Tr.Dispose()
                End If
            End Try

        End If

    End Sub
    ' ------------------------------------------------------------------
    '   --- Obtient le résultat de saisie du Point Source
    ' ------------------------------------------------------------------
    <CommandMethod("SSGETPTS", CommandFlags.Transparent)> _
    Public Sub GetPTS()
        ' The command is transparent, so it can run in the middle of another command. It only
        ' prints what CsPts found.
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Message As String = "Sélectionnez une pièce ou un objet"

        Dim PtySource As New CsPts(Message)

        PtySource.GetPtsPoint()
        ' Point data and the information data are printed under separate conditions (AsPts and
        ' AsInformations). These values use the current culture's ToString, unlike PointToString.
        If PtySource.AsPts Then
            Ed.WriteMessage(vbCrLf & "USCPoint : " & _
                        PtySource.PtsUcsPosition.X.ToString & "," & _
                        PtySource.PtsUcsPosition.Y.ToString & "," & _
                        PtySource.PtsUcsPosition.Z.ToString)
            Ed.WriteMessage(vbCrLf & "OthoPositionPoint : " & _
                        PtySource.PtsOthoPosition.X.ToString & "," & _
                        PtySource.PtsOthoPosition.Y.ToString & "," & _
                        PtySource.PtsOthoPosition.Z.ToString)

            Ed.WriteMessage(vbCrLf & "Angle : " & PtySource.Angle.ToString)
        End If
        If PtySource.AsInformations Then
            Ed.WriteMessage(vbCrLf & "TypePe : " & PtySource.PtsTypePe.ToString)
            Ed.WriteMessage(vbCrLf & "Diamètre : " & PtySource.Diamètre.ToString)
            Ed.WriteMessage(vbCrLf & "Nom du Paramètre K : " & PtySource.Klabel)
            Ed.WriteMessage(vbCrLf & "Valeur du Paramètre K : " & PtySource.Kvalue.ToString)
            Ed.WriteMessage(vbCrLf & "Valeur de coupe : " & PtySource.KcValue.ToString)
            Ed.WriteMessage(vbCrLf & "Contient un Union : " & PtySource.AsUnion.ToString)
            Ed.WriteMessage(vbCrLf & "KOrigin : " & _
                            PtySource.KOrigin.X.ToString & "," & _
                            PtySource.KOrigin.Y.ToString & "," & _
                            PtySource.KOrigin.Z.ToString)
        End If
    End Sub
    ' ----------------------------------------------------------------
    '   Set le BlockPositions Source various
    ' ----------------------------------------------------------------
    <CommandMethod("SSETPTS")> _
    Public Sub SetPTS()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim Message As String = "Sélectionnez une pièce ou un objet"

        Dim PtySource As New CsPts(Message)
        ' Everything, including prompting, is done by CsPts.SetDlgPtsPoint.
        PtySource.SetDlgPtsPoint()
    End Sub

    ' -------------------------------------------------------------------------
    '   --- Set le BlockPositions des Ref Points
    ' -------------------------------------------------------------------------
    <CommandMethod("SSPROPPTS")> _
    Public Sub GetPropPTS()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Dim Message As String = "Sélectionnez une pièce ou un objet"

        ' The dialog opens only when the pick produced at least one point, and it shows
        ' coordinates with LUPREC precision. While it is open, each KChange event inserts or moves
        ' a preview reference point. The Finally block then erases that preview whether or not the
        ' dialog was shown, and any exception type is reported.
        Dim PtySource As New CsPts(Message)
        Dim Ret As Boolean
        PtySource.GetPtsPoint()

        Try
            If PtySource.PtsColl.Count > 0 Then
                ObjCFPropsPts = New CFPropPts
                With ObjCFPropsPts
                    .Luprec = CInt(Autodesk.AutoCAD.ApplicationServices.Core.Application.GetSystemVariable("LUPREC"))
                    .PtsColl = PtySource.PtsColl
                    .ShowDialog()
                End With
            End If

        Catch ex As System.Exception
            MessageBox.Show("SSPROPPTS Erreur" & vbCrLf & ex.Message, "SSPROPPTS Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            PtsBlockDispose()
        End Try
    End Sub
    ' -------------------------------------------------------------------------
    '   --- Blockreference Dispose
    ' -------------------------------------------------------------------------
    Private Sub PtsBlockDispose()
        ' The preview is erased only when its id is set and valid. m_IdPtsBlock keeps the erased
        ' id afterward, and the IsErased test in ObjCFPropsPts_KChange then inserts a fresh
        ' preview on the next change.
        Dim Tr As Transaction = WorkingDatabase.TransactionManager.StartTransaction()

        Try
            If m_IdPtsBlock.IsNull = False AndAlso m_IdPtsBlock.IsValid Then
                With CType(Tr.GetObject(m_IdPtsBlock, OpenMode.ForWrite, False), BlockReference)
                    .Erase()
                End With
            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' -------------------------------------------------------------------------
    '   --- Insere le bloc Ref Point
    ' -------------------------------------------------------------------------
    Private Function InsPtsBlock(ByVal Position As Point3d, ByVal Rotation As Double) As ObjectId
        ' This works only when the definition is already in the drawing, and it returns
        ' ObjectId.Null otherwise or on error. The scale is the uniform drawing factor from
        ' GetScaleFactor. The rotation is given in degrees and converted to radians, so 90 becomes
        ' about 1.5708.
        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim BlkId As ObjectId = ObjectId.Null
        Dim hr As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
        Try
            Dim BlkRefId As ObjectId = CsBlocks.GetBlockId(PTS_DEF_BLOCKNAME)
            If BlkRefId.IsValid Then
                Dim Bt As BlockTable = CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite, True), BlockTable)
                Dim BtModel As BlockTableRecord = CType(Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True), BlockTableRecord)
                Dim BtRef As New BlockReference(New Point3d(0, 0, 0), BlkRefId)
                With BtRef
                    .ScaleFactors = New Scale3d(hr)
                    .Position = Position
                    .Rotation = MelviBex.CsAcFunctions.DegToRad(Rotation)
                End With
                '
                BlkId = BtModel.AppendEntity(BtRef)
                Tr.AddNewlyCreatedDBObject(BtRef, True)
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("InsPtsBlock Error" & vbCrLf & ex.Message, "InsPtsBlock", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
        Return BlkId
    End Function

    ' -------------------------------------------------------------------------
    ' --- Evènement change les coordonnées Pts dans le modèle
    ' -------------------------------------------------------------------------
    Private Sub ObjCFPropsPts_KChange(ByVal Sender As Object, ByVal PtsItem As PtsItem) Handles ObjCFPropsPts.KChange

        Dim mDatabase As Database = WorkingDatabase
        Dim Tr As Transaction = mDatabase.TransactionManager.StartTransaction
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor

        Try
            ' The first change, or a change after the preview was erased, inserts the block. Later
            ' changes move and rotate the same reference. UpdateScreen makes each change visible
            ' while the modal dialog is still open.
            If m_IdPtsBlock.IsNull Or m_IdPtsBlock.IsErased Then
                m_IdPtsBlock = InsPtsBlock(PtsItem.WcsPosition, PtsItem.Angle)

            Else
                With CType(Tr.GetObject(m_IdPtsBlock, OpenMode.ForWrite, False), BlockReference)
                    .Position = PtsItem.WcsPosition
                    .Rotation = MelviBex.CsAcFunctions.DegToRad(PtsItem.Angle)
                End With
            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
            Ed.UpdateScreen()
        End Try

    End Sub
    '
    ' ------------------------------------------------------------------
    '- Option EU EuPe
    ' ------------------------------------------------------------------
    <CommandMethod("SSOPTEUTPE")> _
    Public Sub AcOptionsEuPe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim CF_OptEuPe As New CFOptEuPe

        Try
            ' The form receives the drawing's layer list. Only an OK result refreshes CadNormEU
            ' and regenerates the drawing. The Finally block closes and disposes the form on every
            ' path.
            CF_OptEuPe.DwgLayerColl = CsLayers.LstLayers(False, False)

            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CF_OptEuPe)

            Select Case CF_OptEuPe.DialogResult
                Case DialogResult.OK
                    CsAcAppTools.CadNormEU.Refresh(True)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.Regen()
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Options Préfabrication Eaux usées !." & vbCrLf & ex.Message, _
                            "Options Préfabrication Eaux usées", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            CF_OptEuPe.Close()
            CF_OptEuPe.Dispose()
        End Try

    End Sub
    '
    ' ------------------------------------------------------------------
    ' Set le calque spécifié ON
    ' ------------------------------------------------------------------
    <CommandMethod("SSLAYERSETPRFEU", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub LayerSetOnEu()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cancelled As Boolean

        Try
            ' CadNormEU is reloaded for the EU profile before one of its three layer items is
            ' chosen. Because AllowNone is False, Enter cannot end the prompt empty, and a cancel
            ' leaves the layers unchanged.
            CsAcAppTools.CadNormEU.Refresh(PrfType.EU, False)
            Dim ColorLayer As LayerItem = Nothing

            Dim Kw As New PromptKeywordOptions("")
            With Kw
                .Message = ControlChars.CrLf & "Type de calque"
                .Keywords.Add("Tube")
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim Res As PromptResult = Ed.GetKeywords(Kw)

            Select Case Res.Status
                Case PromptStatus.OK
                    Select Case Res.StringResult
                        Case "Tube"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemTpe
                        Case "Cote"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemCot
                        Case "Etiquette"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemEti
                    End Select
                Case PromptStatus.Cancel
                    Cancelled = True
            End Select
            If Cancelled = False Then
                CsLayers.SetLayerOn(ColorLayer, 256)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub
    ' ------------------------------------------------------------------
    ' Option Eaux pluviales
    ' ------------------------------------------------------------------
    <CommandMethod("SSOPTEPTPE")> _
    Public Sub AcOptionsEpPe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim CF_OptEpPe As New CFOptEpPe

        Try
            ' Follows the same pattern as SSOPTEUTPE with the rainwater options form, including
            ' the same CadNormEU.Refresh(True) after OK.
            CF_OptEpPe.DwgLayerColl = CsLayers.LstLayers(False, False)
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CF_OptEpPe)

            Select Case CF_OptEpPe.DialogResult
                Case DialogResult.OK
                    CsAcAppTools.CadNormEU.Refresh(True)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.Regen()
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Options Préfabrication Eaux pluviales !." & vbCrLf & ex.Message, _
                "Options Préfabrication Eaux pluviales", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            CF_OptEpPe.Close()
            CF_OptEpPe.Dispose()
        End Try

    End Sub
    ' ------------------------------------------------------------------
    ' Set le calque spécifié On
    ' ------------------------------------------------------------------
    <CommandMethod("SSLAYERSETPRFEP", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub LayerSetOnEp()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cancelled As Boolean

        Try
            ' Follows the same pattern as SSLAYERSETPRFEU, but CadNormEU is loaded for the EP
            ' profile, so Tube, Cote and Etiquette map to that profile's layers.
            CsAcAppTools.CadNormEU.Refresh(PrfType.EP, False)
            Dim ColorLayer As LayerItem = Nothing

            Dim Kw As New PromptKeywordOptions("")
            With Kw
                .Message = ControlChars.CrLf & "Type de calque"
                .Keywords.Add("Tube")
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim Res As PromptResult = Ed.GetKeywords(Kw)

            Select Case Res.Status
                Case PromptStatus.OK
                    Select Case Res.StringResult
                        Case "Tube"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemTpe
                        Case "Cote"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemCot
                        Case "Etiquette"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemEti
                    End Select
                Case PromptStatus.Cancel
                    Cancelled = True
            End Select
            If Cancelled = False Then
                CsLayers.SetLayerOn(ColorLayer, 256)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub
    ' ------------------------------------------------------------------
    '- Option Eaux grasses
    ' ------------------------------------------------------------------
    <CommandMethod("SSOPTEGTPE")> _
    Public Sub AcOptionsEgPe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim CF_OptEgPe As New CFOptEgPe

        Try
            ' Follows the same pattern as SSOPTEUTPE with the grease-water options form.
            CF_OptEgPe.DwgLayerColl = CsLayers.LstLayers(False, False)
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CF_OptEgPe)

            Select Case CF_OptEgPe.DialogResult
                Case DialogResult.OK
                    CsAcAppTools.CadNormEU.Refresh(True)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.Regen()
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Options Préfabrication Eaux grasses!." & vbCrLf & ex.Message, _
                "Options Préfabrication Eaux grasses", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            CF_OptEgPe.Close()
            CF_OptEgPe.Dispose()
        End Try

    End Sub
    ' ------------------------------------------------------------------
    ' Set le calque spécifié On
    ' ------------------------------------------------------------------
    <CommandMethod("SSLAYERSETPRFEG", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub LayerSetOnEG()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cancelled As Boolean

        Try
            ' Follows the same pattern as SSLAYERSETPRFEU with CadNormEU loaded for the EG
            ' profile.
            CsAcAppTools.CadNormEU.Refresh(PrfType.EG, False)
            Dim ColorLayer As LayerItem = Nothing

            Dim Kw As New PromptKeywordOptions("")
            With Kw
                .Message = ControlChars.CrLf & "Type de calque"
                .Keywords.Add("Tube")
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim Res As PromptResult = Ed.GetKeywords(Kw)

            Select Case Res.Status
                Case PromptStatus.OK
                    Select Case Res.StringResult
                        Case "Tube"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemTpe
                        Case "Cote"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemCot
                        Case "Etiquette"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemEti
                    End Select
                Case PromptStatus.Cancel
                    Cancelled = True
            End Select
            If Cancelled = False Then
                CsLayers.SetLayerOn(ColorLayer, 256)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub
    ' ------------------------------------------------------------------
    '- Option Ventilations
    ' ------------------------------------------------------------------
    <CommandMethod("SSOPTVETPE")> _
    Public Sub AcOptionsVePe()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If
        Dim CF_OptVePe As New CFOptVePe

        Try
            ' Follows the same pattern as SSOPTEUTPE with the ventilation options form.
            CF_OptVePe.DwgLayerColl = CsLayers.LstLayers(False, False)
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(CF_OptVePe)

            Select Case CF_OptVePe.DialogResult
                Case DialogResult.OK
                    CsAcAppTools.CadNormEU.Refresh(True)
                    Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor.Regen()
            End Select

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur Options Préfabrication des Ventilations!." & vbCrLf & ex.Message, _
                "Options Préfabrication des Ventilations", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            CF_OptVePe.Close()
            CF_OptVePe.Dispose()
        End Try

    End Sub
    ' ------------------------------------------------------------------
    ' Set le calque spécifié On
    ' ------------------------------------------------------------------
    <CommandMethod("SSLAYERSETPRFVE", CommandFlags.UsePickSet Or CommandFlags.Redraw)> _
    Public Sub LayerSetOnVE()
        If AcLicence.IsValidLicence = False Then
            Exit Sub
        End If

        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Cancelled As Boolean

        Try
            ' Follows the same pattern as SSLAYERSETPRFEU with CadNormEU loaded for the VE
            ' profile.
            CsAcAppTools.CadNormEU.Refresh(PrfType.VE, False)
            Dim ColorLayer As LayerItem = Nothing

            Dim Kw As New PromptKeywordOptions("")
            With Kw
                .Message = ControlChars.CrLf & "Type de calque"
                .Keywords.Add("Tube")
                .Keywords.Add("Cote")
                .Keywords.Add("Etiquette")
                .AllowNone = False
            End With
            Dim Res As PromptResult = Ed.GetKeywords(Kw)

            Select Case Res.Status
                Case PromptStatus.OK
                    Select Case Res.StringResult
                        Case "Tube"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemTpe
                        Case "Cote"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemCot
                        Case "Etiquette"
                            ColorLayer = CsAcAppTools.CadNormEU.LayerItemEti
                    End Select
                Case PromptStatus.Cancel
                    Cancelled = True
            End Select
            If Cancelled = False Then
                CsLayers.SetLayerOn(ColorLayer, 256)
            End If

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(ex.Message)
        End Try
    End Sub
    ' --------------------------------------------------------------------------
    '---  Insere une Union 
    ' --------------------------------------------------------------------------
    <CommandMethod("SSINSUNION")> _
    Public Sub CmdInsUnion()

        ' This command has no licence check. It inserts only when the definition is already in the
        ' drawing, placing it at the origin on layer 0 with rotation 0 and the uniform drawing
        ' scale. The drawing is regenerated even when nothing was inserted.
        Dim Db As Database = WorkingDatabase
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim hr As Double = LorbeNia.CsAcFunctions.GetScaleFactor()
        Try
            Dim BlkRefId As ObjectId = CsBlocks.GetBlockId("GBT_M771C110")
            If BlkRefId.IsValid Then
                Dim Bt As BlockTable = CType(Tr.GetObject(Db.BlockTableId, OpenMode.ForWrite, True), BlockTable)
                Dim BtModel As BlockTableRecord = CType(Tr.GetObject(Bt(BlockTableRecord.ModelSpace), OpenMode.ForWrite, True), BlockTableRecord)
                Dim BtRef As New BlockReference(New Point3d(0, 0, 0), BlkRefId)
                With BtRef
                    .Layer = "0"
                    .Rotation = 0

                    .ScaleFactors = New Scale3d(hr)
                End With
                BtModel.AppendEntity(BtRef)
                Tr.AddNewlyCreatedDBObject(BtRef, True)
            End If
            Tr.Commit()

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("InsUnion Error" & vbCrLf & ex.Message, "InsUnion", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
            Ed.Regen()
        End Try

    End Sub
    ' ------------------------------------------------------------------------------------
    '   Mise à jour des informations Tpe et Cpe
    ' ------------------------------------------------------------------------------------
    Public Function SetObjAppended(ByVal AppendedObjIds As ObjectIdCollection) As Boolean
        Dim EtiAppended As New ArrayList
        Dim CustomObjectColl As ArrayList

        EtiAppended = GetAppendedEti(AppendedObjIds)

        Dim ReturnError As Boolean

        ' Among the modified blocks, pipe blocks are those whose SS_SYM_XRECORD type is one of the
        ' two pipe ObjectTypes. If no pipe label was appended with them, ClearInfosTpe gives them
        ' fresh numbers and no label. Otherwise UpdateInfosTpe pairs labels and pipes, and the
        ' pipe ids are added to m_EuTpeIds.
        Dim ObjectTypeFilterTbe() As String = {REG_SECTION_TBEUPE, REG_SECTION_TBEUPESILENT}
        Dim BlkIdsTpe As ObjectIdCollection = CsSymInformations.FilterObjectType(ModifiedBlkIds, _
                                                                                 "SS_SYM_XRECORD", _
                                                                                 ObjectTypeFilterTbe)
        If BlkIdsTpe.Count > 0 Then
            Dim EtiTypeFilter() As SSEtiType = {SSEtiType.ETI_EUTUPE, SSEtiType.ETI_EUTUSILENT}
            Dim EtiFilterColl As SSObjectColl = GetFilterEti(AppendedObjIds, EtiTypeFilter)
            If EtiFilterColl.Count = 0 Then
                ClearInfosTpe(BlkIdsTpe)
            Else
                UpdateInfosTpe(BlkIdsTpe, EtiFilterColl)
                For Each ObjId As ObjectId In BlkIdsTpe
                    m_EuTpeIds.Add(ObjId)
                Next
            End If

        End If

        ' The same steps then run for section blocks (DEF_PRCPE_OBJECTTYPE) and section labels
        ' (ETI_PCECOUPE), reusing the BlkIdsTpe variable.
        Dim BlkIdsCpe() As String = {DEF_PRCPE_OBJECTTYPE}
        BlkIdsTpe = CsSymInformations.FilterObjectType(ModifiedBlkIds, _
                                                                                 "SS_SYM_XRECORD", _
                                                                                 BlkIdsCpe)
        If BlkIdsTpe.Count > 0 Then
            Dim EtiTypeFilter() As SSEtiType = {SSEtiType.ETI_PCECOUPE}
            Dim EtiFilterColl As SSObjectColl = GetFilterEti(AppendedObjIds, EtiTypeFilter)
            If EtiFilterColl.Count = 0 Then
                ClearInfosCpe(BlkIdsTpe)
            Else
                UpdateInfosCpe(BlkIdsTpe, EtiFilterColl)
            End If
        End If

    End Function
    ' --- Filtre les Etiquettes d'après le Type
    Private Function GetFilterEti(ByVal ObjIds As ObjectIdCollection, _
                                  ByVal EtiTypes() As SSEtiType) As SSObjectColl
        ' Keeps only MLeaders whose CsEtiInformations loads and whose EtiType is in EtiTypes. Each
        ' match becomes an SSObjectItem carrying that information object. A Nothing or empty input
        ' gives an empty collection, and an AutoCAD exception returns the items collected before
        ' it.
        Dim EtiId As ObjectId
        Dim SSObjColl As New SSObjectColl
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Try
            If ObjIds IsNot Nothing AndAlso ObjIds.Count > 0 Then

                For Each EtiId In ObjIds
                    If EtiId.IsValid And EtiId.IsErased = False And EtiId.IsEffectivelyErased = False Then
                        Dim Ent As Entity = Tr.GetObject(EtiId, OpenMode.ForRead, False)
                        If TypeOf Ent Is MLeader Then
                            Dim EtiInfos As New CsEtiInformations
                            If EtiInfos.GetAt(EtiId) Then
                                Dim x As Integer
                                For x = 0 To EtiTypes.Length - 1
                                    If EtiInfos.EtiType = EtiTypes(x) Then
                                        Dim SSobjItem As New SSObjectItem
                                        With SSobjItem
                                            .CustomObject = EtiInfos
                                            .ObjectId = EtiId
                                            .IndexGroupe = 0
                                        End With

                                        SSObjColl.Add(SSobjItem)
                                    End If
                                Next
                            End If
                        End If
                    End If
                Next
            End If

            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
        Return SSObjColl
    End Function
    ' ------------------------------------------------------------------------------------
    '   Filtre les Etiquettes parmis les objets sélectionnés
    ' ------------------------------------------------------------------------------------
    Private Function GetAppendedEti(ByVal ObjIds As ObjectIdCollection) As ArrayList
        ' Reads the SS_IDS_XRECORD of each appended MLeader and makes one TpeEtiInfosItem per
        ' stored value, each pairing the label id with a pipe handle.
        Dim EtiId As ObjectId
        Dim List As New ArrayList
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Try
            If ObjIds IsNot Nothing AndAlso ObjIds.Count > 0 Then

                For Each EtiId In ObjIds
                    If EtiId.IsValid And EtiId.IsErased = False And EtiId.IsEffectivelyErased = False Then

                        Dim Ent As Entity = Tr.GetObject(EtiId, OpenMode.ForRead, False)
                        If TypeOf Ent Is MLeader Then
                            If Ent.ExtensionDictionary.IsValid Then
                                Dim mDict As DBDictionary = Tr.GetObject(Ent.ExtensionDictionary, OpenMode.ForRead, False)
                                If CsXrecord.ExistDictionary(mDict, "SS_IDS_XRECORD") Then
                                    Dim EtiXrd As Xrecord = Tr.GetObject(mDict.GetAt("SS_IDS_XRECORD"), OpenMode.ForRead)
                                    Try
                                        If EtiXrd.Data IsNot Nothing Then
                                            Dim tvs As TypedValue() = EtiXrd.Data.AsArray()
                                            If tvs.Length > 0 Then
                                                Dim x As Integer
                                                For x = 0 To tvs.Length - 1
                                                    Dim TpeEtiInfos As New TpeEtiInfosItem
                                                    With TpeEtiInfos
                                                        .IdEti = EtiId
                                                        ' CLng converts the stored value to a handle. A
                                                        ' value that cannot be converted lands in the inner
                                                        ' Catch, which keeps the items already added from
                                                        ' earlier labels and values.
                                                        .HandleTpe = CLng(tvs(x).Value)
                                                    End With
                                                    List.Add(TpeEtiInfos)
                                                Next
                                            End If
                                        End If
                                    Catch
                                        Ed.WriteMessage(vbCrLf & "*Error GetAppendedTpeEti*")
                                    End Try
                                End If
                            End If
                        End If
                    End If
                Next
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            ' After an AutoCAD exception, the caller receives an empty list rather than a partial
            ' one.
            List.Clear()
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
        Return List
    End Function
    ' ------------------------------------------------------------------
    '  Met à jour les Tuyaux (lignes projetées)
    ' ------------------------------------------------------------------
    Public Sub UpdateTpe()

        ' Each pipe among the modified blocks gets a fresh CsEuTpeInsert loaded from it.
        ' UpdateTpeUnion runs before UpdateTpeInfos. MajCpeEti runs only when at least one pipe
        ' matched. ModifiedBlkIds is not emptied here, which is why callers follow with UpdateCpe.
        ' ObjEuTpeInsert ends up holding the last pipe.
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            If ModifiedBlkIds.Count > 0 Then
                Dim PrTpeId As ObjectId
                Dim BlkName As String
                ' Poura ajouter de nouveaux tuyaux avec d'autres tarifs
                Dim ObjectTypeFilterTbe() As String = {REG_SECTION_TBEUPE, REG_SECTION_TBEUPESILENT}
                Dim BlkIdsTpe As ObjectIdCollection = CsSymInformations.FilterObjectType(ModifiedBlkIds, _
                                                                                 "SS_SYM_XRECORD", _
                                                                                 ObjectTypeFilterTbe)
                If BlkIdsTpe.Count > 0 Then

                    For Each PrTpeId In BlkIdsTpe
                        BlkName = CsSymInformations.GetInformations(PrTpeId).ObjectType
                        Select Case BlkName
                            Case REG_SECTION_TBEUPE, REG_SECTION_TBEUPESILENT
                                ObjEuTpeInsert = New CsEuTpeInsert(PrTpeId, CurPrfType)
                                ObjEuTpeInsert.UpdateTpeUnion()
                                ObjEuTpeInsert.UpdateTpeInfos()

                        End Select
                    Next
                    CsEuCpeEti.MajCpeEti(ModifiedBlkIds)
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Error UpdateTpe*")
        End Try
    End Sub
    ' ------------------------------------------------------------------------------------
    '   Mise à jour des infos  Tpe
    ' ------------------------------------------------------------------------------------
    Private Sub UpdateInfosTpe(ByVal ObjIds As ObjectIdCollection, ByVal EtiColl As SSObjectColl)
        Dim PrTpeId As ObjectId
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim NewNoTroncon As Int32

        Dim EuTpeInsert As New CsEuTpeInsert(CurPrfType)
        '----attribue un No troncon unique pour le nouveau bloc inrseré-------------
        Dim FirtsNoTroncon As Int32 = EuTpeInsert.GetLastNoTroncon(ObjIds)
        Try
            If EtiColl.Count > 0 Then ' si  objets Structrures associés
                For Each PrTpeId In ObjIds
                    If PrTpeId.IsValid And PrTpeId.IsErased = False And PrTpeId.IsEffectivelyErased = False Then
                        Dim Ent As Entity = Tr.GetObject(PrTpeId, OpenMode.ForWrite, False)
                        If TypeOf Ent Is BlockReference Then
                            Dim mDict As DBDictionary = Nothing
                            If Ent.ExtensionDictionary.IsValid Then
                                mDict = Tr.GetObject(Ent.ExtensionDictionary, OpenMode.ForWrite, False)
                                If TypeOf Ent Is BlockReference Then
                                    If CsXrecord.ExistDictionary(mDict, "SS_SYM_XRECORD") Then
                                        Dim tXrd As Xrecord = Tr.GetObject(mDict.GetAt("SS_SYM_XRECORD"), OpenMode.ForWrite)
                                        If tXrd.Data IsNot Nothing Then
                                            Try
                                                Dim ltv() As TypedValue = tXrd.Data.AsArray()
                                                If ltv.Length > 0 Then

                                                    ' One EuTpeInsert instance is reused, and
                                                    ' GetTpeInfosItem reloads it from each pipe before
                                                    ' the label handles are compared.
                                                    EuTpeInsert.GetTpeInfosItem(PrTpeId)

                                                    Dim PrTpeHandle As Int64 = EuTpeInsert.HandleTpe
                                                    Dim Item As SSObjectItem
                                                    'parcour la liste de lignes structure associées---------
                                                    For Each Item In EtiColl
                                                        Dim EtiInfos As CsEtiInformations = Item.CustomObject

                                                        ' A label and a pipe are paired when the label's
                                                        ' stored HandleEti equals the HandleEti read from
                                                        ' the pipe's data. Both are then rewritten to point
                                                        ' at each other's own handles. Since the
                                                        ' CsEtiInformations object itself changes, a label
                                                        ' already paired cannot match a second pipe that
                                                        ' still holds the old handle.
                                                        If EtiInfos.HandleEti = EuTpeInsert.HandleEti Then
                                                            EtiInfos.HandleEti = Item.ObjectId.Handle.Value
                                                            EtiInfos.HandleObject = PrTpeId.Handle.Value
                                                            EtiInfos.SetAt(Item.ObjectId)
                                                            'supprime l'xrecord Ids sur l'etiquette ----------------
                                                            CsXrecord.EraseDictionary("SS_IDS_XRECORD", Item.ObjectId)
                                                            With EuTpeInsert
                                                                .HandleEti = Item.ObjectId.Handle.Value
                                                                .HandleTpe = PrTpeId.Handle.Value
                                                                .NoTroncon = FirtsNoTroncon
                                                                .UpdateTpeUnion()
                                                                .UpdateTpeInfos()
                                                            End With
                                                            FirtsNoTroncon += 1
                                                        End If
                                                    Next
                                                End If
                                            Catch
                                                Ed.WriteMessage(vbCrLf & "*Error UpdateInfosTpe > TypedValue")
                                            End Try
                                        End If
                                    End If
                                End If
                            End If

                        End If
                    End If
                Next
            End If
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf & "*Error UpdateInfosTpe*")
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' For pipes copied without any label, every pipe with a non-empty SS_SYM_XRECORD gets
    ''' HandleEti 0, its own handle and the next number. If GetLastNoTroncon returns 7 for three
    ''' pipes, they become 7, 8 and 9. Unlike UpdateInfosTpe, UpdateTpeUnion is not called here.
    ''' </summary>
    Private Sub ClearInfosTpe(ByVal ObjIds As ObjectIdCollection)
        Dim PrTpeId As ObjectId
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()
        Dim NewNoTroncon As Int32

        Dim EuTpeInsert As New CsEuTpeInsert(CurPrfType)
        '----attribue un No troncon unique pour le nouveau bloc inrseré-------------
        Dim FirtsNoTroncon As Int32 = EuTpeInsert.GetLastNoTroncon(ObjIds)
        Try
            For Each PrTpeId In ObjIds
                If PrTpeId.IsValid And PrTpeId.IsErased = False And PrTpeId.IsEffectivelyErased = False Then
                    Dim Ent As Entity = Tr.GetObject(PrTpeId, OpenMode.ForWrite, False)
                    If TypeOf Ent Is BlockReference Then
                        Dim mDict As DBDictionary = Nothing
                        If Ent.ExtensionDictionary.IsValid Then
                            mDict = Tr.GetObject(Ent.ExtensionDictionary, OpenMode.ForWrite, False)
                            If TypeOf Ent Is BlockReference Then
                                If CsXrecord.ExistDictionary(mDict, "SS_SYM_XRECORD") Then
                                    Dim tXrd As Xrecord = Tr.GetObject(mDict.GetAt("SS_SYM_XRECORD"), OpenMode.ForWrite)
                                    If tXrd.Data IsNot Nothing Then
                                        Try
                                            Dim ltv() As TypedValue = tXrd.Data.AsArray()
                                            If ltv.Length > 0 Then

                                                EuTpeInsert.GetTpeInfosItem(PrTpeId)

                                                With EuTpeInsert
                                                    .HandleEti = 0
                                                    .HandleTpe = PrTpeId.Handle.Value
                                                    .NoTroncon = FirtsNoTroncon
                                                    .UpdateTpeInfos()
                                                End With
                                                FirtsNoTroncon += 1
                                            End If

                                        Catch
                                            Ed.WriteMessage(vbCrLf & "*Error ClearInfosTpe > TypedValue*")
                                        End Try
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            Next
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf & "*Error ClearInfosTpe*")
        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' ------------------------------------------------------------------------------------
    ' Met à jour les Cote et Etiquettes Coupe et Cote
    ' ------------------------------------------------------------------------------------
    Public Sub UpdateCpe()
        ' Clear sits outside the Try, so ModifiedBlkIds is emptied even when MajCpeEti fails. This
        ' makes UpdateCpe the step that closes each update cycle.
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Try
            If ModifiedBlkIds.Count > 0 Then
                CsEuCpeEti.MajCpeEti(ModifiedBlkIds)
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Error UpdateCpe*")
        End Try
        ModifiedBlkIds.Clear()
    End Sub
    ' ------------------------------------------------------------------
    '   Mise à jour des Coupes (Sections)
    ' ------------------------------------------------------------------
    Private Sub UpdateInfosCpe(ByVal ObjIds As ObjectIdCollection, ByVal EtiColl As SSObjectColl)
        ' Processes only section blocks that have SS_CPI_XRECORD. For each stored section entry, a
        ' label whose HandleEti matches it takes the real label and section handles, and its
        ' SS_IDS_XRECORD is removed. The updated list is written back once per section, after all
        ' entries are checked.
        Dim CpeId As ObjectId
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()

        Try
            For Each CpeId In ObjIds
                If CpeId.IsValid And CpeId.IsErased = False And CpeId.IsEffectivelyErased = False Then
                    Dim Ent As Entity = Tr.GetObject(CpeId, OpenMode.ForWrite, False)
                    If TypeOf Ent Is BlockReference Then
                        If CsXrecord.AsDictionary("SS_CPI_XRECORD", CpeId) Then
                            Dim CoupeInfos As CoupeInfosColl = CsEuCpeEti.GetCoupeInfos(CpeId)
                            If CoupeInfos IsNot Nothing AndAlso CoupeInfos.Count > 0 Then

                                Dim i, x, y As Integer
                                ' boucle sur le nombre Coupe/Etiquette contenus dans le block dynamique representant la coupe
                                For i = 0 To CoupeInfos.Count - 1
                                    Dim CoupeInfo As CoupeInfosItem = CoupeInfos.Item(i) ' recupere 1 infos de coupe
                                    For Each EtiItem As SSObjectItem In EtiColl ' parcours la liste des Etiquette sur Tpe
                                        Dim EtiInfos As CsEtiInformations = EtiItem.CustomObject
                                        ' si  l' handle du Tpe = handle Tpe inscrit sur l' infos de Coupe
                                        If EtiInfos.HandleEti = CoupeInfo.HandleEti Then ' insert les infos sur la ligne  representant la coupe
                                            EtiInfos.HandleEti = EtiItem.ObjectId.Handle.Value
                                            EtiInfos.HandleObject = CpeId.Handle.Value
                                            ' attache les données sur l'Etiquette cad sur l'objet selectionnée (réel)
                                            EtiInfos.SetAt(EtiItem.ObjectId)
                                            ' detruit l' Xrecord des infos de coupe et étiqquette structure
                                            CoupeInfos.Item(i).HandleEti = EtiItem.ObjectId.Handle.Value
                                            CsXrecord.EraseDictionary("SS_IDS_XRECORD", EtiItem.ObjectId)

                                        End If

                                    Next

                                Next i
                                ' Attache l'infos de coupe sur le block de coupe qui projete asect L'étiquette (c'est une sorte de rangement)
                                CsEuCpeEti.SetXrdCoupeInfos(CpeId, CoupeInfos)
                            End If
                        End If

                    End If

                End If
            Next

            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf & "*Error UpdateInfosCpe*")

        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub
    ' ------------------------------------------------------------------
    '   Efface les infos Etiquette sur Sections
    ' ------------------------------------------------------------------
    Private Sub ClearInfosCpe(ByVal ObjIds As ObjectIdCollection)
        ' Each section block that has SS_CPI_XRECORD is opened for write, and ClearXrdCoupeInfos
        ' then removes its stored label links.
        Dim CpeId As ObjectId
        Dim Ed As Editor = Autodesk.AutoCAD.ApplicationServices.Core.Application.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = WorkingDatabase
        Dim Tr As Transaction = Db.TransactionManager.StartTransaction()

        Try
            For Each CpeId In ObjIds
                If CpeId.IsValid And CpeId.IsErased = False And CpeId.IsEffectivelyErased = False Then
                    Dim Ent As Entity = Tr.GetObject(CpeId, OpenMode.ForWrite, False)
                    If TypeOf Ent Is BlockReference Then
                        If CsXrecord.AsDictionary("SS_CPI_XRECORD", CpeId) Then
                            CsEuCpeEti.ClearXrdCoupeInfos(CpeId)
                        End If

                    End If

                End If
            Next
            Tr.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Tr.Abort()
            Ed.WriteMessage(vbCrLf & "*Error ClearInfosCpe*")

        Finally
            If Tr IsNot Nothing Then
                Tr.Dispose()
            End If
        End Try
    End Sub

End Class
