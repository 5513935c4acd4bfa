' Hooks a SELREVEL add-in into AutoCAD: on load it reads the licence and fills the shared client,
' graphic, PINSERT and catalogue data servers once. It also attaches handlers to the document
' manager, to each document and to each drawing database. While a command runs, database events
' gather the IDs of copied MLeaders, polylines and splines, and of edited polylines and splines,
' into shared collections that CmdWillStart empties. CmdEnded passes those IDs to SetObjAppended
' or SetObjModified, and asks the symbol inserter to reload its layers when a layer record
' changed. Most of the other members are commands that return at once on an expired licence.
' Option Compare Text makes the =, <> and Select Case string tests below case-insensitive, but it
' does not affect ArrayList.Contains or ObjectIdCollection.Contains.
Option Compare Text
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports AcApp = Autodesk.AutoCAD.ApplicationServices.Core.Application
Imports LorbeNia
Imports MelviBex.CsDirectories
Imports SSAcShared.CsEtiInformations
Imports SSAcShared.SSObjects
Imports SSAcShared.SSObjectColl
Imports SSAcShared.CsSymObjectsTypes
Imports SSAcShared.CsXrecord
Imports SSAcShared.CsGetEntity
Imports SSAcShared.CsSymInformations
Imports SSAcShared.CsSsCoordinate
Imports SSAcShared.CsPolyline


Namespace SSAcApp
''' <summary>
''' Registered with AutoCAD as the extension application, so Initialize runs when the assembly
''' loads; the instance members also host the CommandMethod commands, and the Shared fields carry
''' per-command tracking state between event handlers.
''' </summary>
Public Class CsApplication
    Implements IExtensionApplication
    Private IdLanguage As Global.MelviBex.TypeLanguage
    Private LyItem As Global.MelviBex.LayerItem
    Private LayerArray As New ArrayList
    ''' <summary>
    ''' Filled once in Initialize; SetObjAppended and SetObjModified remove "SSBWSOL" from it in
    ''' place, so that entry is gone for the rest of the session.
    ''' </summary>
    Private ArrObjTypes As ArrayList 'Contient le type des objets SELREVEL renvoyés par la methode GetTypesObjects 
    Private PrpStrc As Propreties
    Private PrpArray As New ArrayList
    Private AcPs As Autodesk.AutoCAD.Windows.PaletteSet
    Private CurDoc As String
    ''' <summary>
    ''' Set by CmdWillStart and ObjectAppended, and reset to an empty string at the end of CmdEnded.
    ''' </summary>
    Public Shared CurCommand As String
    Public Shared HldOsmode As Integer
    ''' <summary>
    ''' Reset to ObjectId.Null whenever a document is activated.
    ''' </summary>
    Public Shared MleaderObjId As ObjectId 'permet de sauvegarder L'id d'un mleader pour eviter les dedoublement de repères
    ''' <summary>
    ''' Filled by ObjectAppended only during COPY, MIRROR or PASTECLIP, emptied when a command
    ''' starts, after CmdEnded processes it, and on document activation.
    ''' </summary>
    Public Shared AppendedObjIds As New ObjectIdCollection  'Tableau des ObjectIds ajoutés par copie et autres (variable partagée)
    ''' <summary>
    ''' Filled by ObjModified for any command, but only read by CmdEnded after grip, STRETCH, FILLET
    ''' or CHAMFER commands; cleared at the same points as AppendedObjIds.
    ''' </summary>
    Public Shared ModifiedObjIds As New ObjectIdCollection  'Tableau des ObjectIds modifiés par étirement et autres (variable partagée)
    ''' <summary>
    ''' Raised by ObjModified for any LayerTableRecord change and consumed and cleared in CmdEnded,
    ''' except after CLOSE.
    ''' </summary>
    Public Shared LayerModified As Boolean  'True si un calque est modifié
    Public Shared cInfos As Global.MelviBex.InformationItem 'Contien les infos des lignes polylignes

#Region "CUSTOM EVENT ARGS CLASS"
#End Region '   "CUSTOM EVENT ARGS CLASS"

#Region "DELEGATES DECLARATIONS"
#End Region '   "DELEGATES DECLARATIONS"

    ''' <summary>
    ''' Set by SSPOLYOBJET just before it queues PLINE, and cleared only when a PLINE command ends,
    ''' so CmdEnded knows the PLINE came from that command.
    ''' </summary>
    Private Shared myCommandStarted As Boolean = False

    ''' <summary>
    ''' Created in Initialize; every licence check below reads LicenceStatus from it, so those
    ''' commands require Initialize to have reached that line.
    ''' </summary>
    Friend Shared AcLicenceManager As Selrevel.WPF.Licence.Manager.CsLicenceManager
    ''' <summary>
    ''' The Shared WithEvents fields below keep their Handles clauses bound to whatever instance is
    ''' assigned, so replacing an instance rewires its handlers automatically.
    ''' </summary>
    Public Shared WithEvents ObjCFProperties As CFObjProperties
    Private WithEvents ObjClient As PeltaNia.CFClient
    Private WithEvents ObjCatalogue As ObnoTia.CFCatalogue
    Public Shared WithEvents ObjCsInsertSym As CsInsertSymbole
    Friend Shared WithEvents ObjDatasServer As TelreNex.CsDatasOleDbServer
    Friend Shared WithEvents ObjAcDatasServer As TelreNex.CsAcDatasOleDbServer
    Friend Shared WithEvents ObjPinsertServer As TelreNex.CsPinsertOleDbServer
    Friend Shared WithEvents ObjCatalogueServer As TelreNex.CsCatalogueOleDbServer
    ''' <summary>
    ''' Set from the data server only when InitDatas actually fills it; stays Nothing if the
    ''' database is invalid or was already loaded.
    ''' </summary>
    Friend Shared CnData As System.Data.OleDb.OleDbConnection
    Friend Shared CnCatalogue As System.Data.OleDb.OleDbConnection


    Public Sub Initialize() Implements IExtensionApplication.Initialize
        ' Requires an active document; this runs before the Try, so a missing document is not
        ' caught here.
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim ObjVersion As System.Version = AcApp.Version
        Ed.WriteMessage(vbCrLf & "SELREVEL.NET for Autocad Copyright © 2002-2026 SELRILIN SA")
        Ed.WriteMessage(" (Version " + ObjVersion.Major.ToString() + "." + ObjVersion.Minor.ToString() + ")")

        ' Only Autodesk runtime exceptions are caught; any other exception from the licence
        ' manager, the data servers or the event hookup propagates out of Initialize.
        Try
            ' Reads the licence type DWORD stored under Licence\SELREVEL in HKEY_LOCAL_MACHINE and
            ' casts it to the TypeLicence enumeration.
            Dim TypeLic As Global.MelviBex.TypeLicence = CType(MelviBex.CsRegistre.GetXRegDWORD(Global.MelviBex.RegRootKey.HKEY_LOCAL_MACHINE,
                                                    "Licence\SELREVEL", "TypeLicence", MelviBex.TypeLicence.Cvs), MelviBex.TypeLicence)

            AcLicenceManager = New Selrevel.WPF.Licence.Manager.CsLicenceManager(MelviBex.TypeAddin.CsApplication,
                                                                              TypeLic,
                                                                              True,
                                                                              False,
                                                                              False,
                                                                              False)


            ' Document-level handlers are attached here once; per-document and per-database
            ' handlers are added later in DocumentCreated for every new drawing.
            AddHandler AcApp.DocumentManager.DocumentCreated, AddressOf DocumentCreated
            AddHandler AcApp.DocumentManager.DocumentToBeDestroyed, AddressOf DocumentToBeDestroyed
            AddHandler AcApp.DocumentManager.DocumentDestroyed, AddressOf DocumentDestroyed
            AddHandler AcApp.DocumentManager.DocumentActivated, AddressOf DocumentActivated

            ObjCsInsertSym = New CsInsertSymbole
            ' The drawing already open at load time raises no DocumentCreated, so the active
            ' document is hooked by hand here and again in AddAppEvents below.
            ObjCsInsertSym.AddAppEvents(AcApp.DocumentManager.MdiActiveDocument)

            InitDatas()
            ' ArrObjTypes must be filled before any command ends, because SetObjAppended and
            ' SetObjModified read it without a null check.
            ArrObjTypes = GetTypesObjects()
            AddAppEvents(AcApp.DocumentManager.MdiActiveDocument)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "SELREVEL.NET Initialize Modul Error")
            MessageBox.Show("Erreur lors de l'initialisation du module SELREVEL.NET" + vbCrLf & ex.Message, "Initalise le module SELREVEL.NET", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub
    Private Sub AddAppEvents(ByVal doc As Document)
        ' Falls back to the active document when called with Nothing.
        If doc Is Nothing Then doc = AcApp.DocumentManager.MdiActiveDocument
        With doc.Database

            ' Database events fire for every object change inside the drawing; the handlers only
            ' filter and record IDs, and the real processing waits for CmdEnded.
            AddHandler .ObjectAppended, AddressOf ObjectAppended
            AddHandler .ObjectOpenedForModify, AddressOf ObjOpenedForMod
            AddHandler .ObjectModified, AddressOf ObjModified

        End With

        ' Command events bracket each command: CmdWillStart resets the tracking collections and
        ' CmdEnded consumes them.
        With doc
            AddHandler .CommandWillStart, AddressOf CmdWillStart
            AddHandler .CommandEnded, AddressOf CmdEnded
            AddHandler .CommandCancelled, AddressOf CmdCancelled
            AddHandler .UnknownCommand, AddressOf CmdUnknownCommand
            AddHandler .LispWillStart, AddressOf CmdLispWillStart
            AddHandler .LispEnded, AddressOf CmdLispEnded
            AddHandler .LispCancelled, AddressOf CmdLispCancelled
        End With
    End Sub

    Private Sub SelectionAdded(ByVal sender As Object, ByVal e As SelectionAddedEventArgs)
    End Sub

    'Permet de composer une collection d'objets créés par une copie (Copier, En miroir etc...)
    Private Sub ObjectAppended(ByVal sender As Object, ByVal e As ObjectEventArgs)

        ' Copies are appended while the command is still running, so CommandInProgress names the
        ' command that created the object.
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        CurCommand = AcApp.DocumentManager.MdiActiveDocument.CommandInProgress
        Select Case CurCommand
            ' Thanks to Option Compare Text these names match regardless of case. MLeaders are
            ' recorded as well as polylines and splines, so SetObjAppended can find copied labels
            ' alongside their copied objects.
            Case "COPY", "MIRROR", "PASTECLIP"
                If TypeOf e.DBObject Is MLeader Or TypeOf e.DBObject Is Polyline Or TypeOf e.DBObject Is Spline Then
                    ' The Contains check keeps each ID once even if the same object raises the
                    ' event more than once.
                    If Not AppendedObjIds.Contains(e.DBObject.ObjectId) Then AppendedObjIds.Add(e.DBObject.ObjectId)
                End If
        End Select
    End Sub

    Private Sub ObjOpenedForMod(ByVal sender As Object, ByVal e As ObjectEventArgs)
    End Sub
    Private Sub ObjModified(ByVal sender As Object, ByVal e As ObjectEventArgs)
        ' Any layer table record change, such as a rename, colour or freeze, marks the layer list
        ' for reload at command end.
        If TypeOf e.DBObject Is LayerTableRecord Then LayerModified = True

        ' Evenemet Modified d'un objet en mode grip
        If TypeOf e.DBObject Is Entity Then
            ' Only lightweight Polyline and Spline entities are tracked here; MLeaders and other
            ' entities edited by grips are ignored.
            If TypeOf e.DBObject Is Polyline Or TypeOf e.DBObject Is Spline Then
                If Not ModifiedObjIds.Contains(e.DBObject.ObjectId) Then
                    ModifiedObjIds.Add(e.DBObject.ObjectId)
                End If
            End If
        End If

    End Sub

    Private Sub DocumentActivated(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
        ' Document switches discard any pending tracking state, because the IDs belong to the
        ' previous drawing's database.
        Try 'utile si aucun document optimisation possible
            If Not AcApp.DocumentManager.MdiActiveDocument Is Nothing Then
                If Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then
                    ' Points the symbol insertion form at the newly active drawing window.
                    CsInsertSymbole.ObjCFInsertSym.HandleDoc = AcApp.DocumentManager.MdiActiveDocument.Window.Handle
                End If
            End If
            LayerModified = False
            AppendedObjIds.Clear()
            ModifiedObjIds.Clear()
            MleaderObjId = ObjectId.Null
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
        End Try
    End Sub

    Private Sub DocumentCreated(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
        If ObjCsInsertSym Is Nothing Then ObjCsInsertSym = New CsInsertSymbole()
        ObjCsInsertSym.AddAppEvents(e.Document)
        ' Re-enables the insertion form's tab once at least one document exists;
        ' DocumentToBeDestroyed disables it when the last one closes.
        If CType(sender, DocumentCollection).Count > 0 AndAlso Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then CsInsertSymbole.ObjCFInsertSym.TabEnabled = True
        ' Each new drawing gets its own database and command handlers; without this, copies and
        ' stretches in later drawings would not be tracked.
        AddAppEvents(e.Document)
    End Sub

    Private Sub DocumentToBeDestroyed(ByVal sender As Object, ByVal e As DocumentCollectionEventArgs)
        Dim MyDocColl As DocumentCollection = CType(sender, DocumentCollection)
        Try
            ' A count of 1 while a document is about to be destroyed means the last drawing is
            ' closing, so the insertion tab is disabled.
            If MyDocColl.Count = 1 Then
                If Not CsInsertSymbole.ObjCFInsertSym Is Nothing Then CsInsertSymbole.ObjCFInsertSym.TabEnabled = False
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub DocumentDestroyed(ByVal sender As Object, ByVal e As DocumentDestroyedEventArgs)
    End Sub

    Private Sub CmdCancelled(ByVal sender As Object, ByVal e As CommandEventArgs)
    End Sub

    Private Sub CmdWillStart(ByVal sender As Object, ByVal e As CommandEventArgs)
        ' Stored before the collections are cleared so that ObjectAppended and other code see the
        ' current command name.
        CurCommand = e.GlobalCommandName
        ' Clearing at start guarantees that only objects touched by this command reach CmdEnded;
        ' IDs left from a cancelled command are dropped here.
        ModifiedObjIds.Clear()
        AppendedObjIds.Clear()
        ' Both branches are empty; the command lists mirror those used in CmdEnded.
        Select Case e.GlobalCommandName
            Case "GRIP_POPUP",
                "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", "STRETCH",
                "FILLET", "CHAMFER"
            Case "COPY", "MIRROR", "PASTECLIP"
        End Select

    End Sub


    Private Sub CmdEnded(ByVal sender As Object, ByVal e As CommandEventArgs)
        ' After CLOSE the layer refresh is skipped, and LayerModified stays True until the next
        ' document activation or command end clears it.
        If e.GlobalCommandName <> "CLOSE" Then
            If LayerModified Then
                ' The null-conditional call tolerates the symbol inserter not having been created
                ' yet, and the flag is still cleared.
                ObjCsInsertSym?.SetLstLayers()
                LayerModified = False
            End If
        End If
        Select Case e.GlobalCommandName
            ' Edits made with grips, STRETCH, FILLET or CHAMFER go through SetObjModified with the
            ' polylines and splines collected during the command.
            Case "GRIP_POPUP",
                "GRIP_STRETCH", "GRIP_MIRROR", "GRIP_MOVE", "STRETCH",
                "FILLET", "CHAMFER"
                If ModifiedObjIds.Count > 0 Then
                    SetObjModified(ModifiedObjIds)
                End If
                ' Cleared whether or not anything was processed, so nothing carries over to the
                ' next command.
                ModifiedObjIds.Clear()

            ' Copy-style commands go through SetObjAppended, which re-links copied labels to the
            ' copied objects.
            Case "COPY", "MIRROR", "PASTECLIP"
                If AppendedObjIds.Count > 0 Then
                    SetObjAppended(AppendedObjIds)
                End If
                AppendedObjIds.Clear()
        End Select
        CurCommand = ""
        ' Only a PLINE queued by SSPOLYOBJET reports its result; any other command ending in
        ' between leaves the flag set until a PLINE ends.
        If myCommandStarted = True Then ' Method initiated from the Application event Handler
            If e.GlobalCommandName.ToUpper() = "PLINE" Then
                Dim m_Doc As Document = AcApp.DocumentManager.MdiActiveDocument
                ' SelectLast picks the most recently created entity, which after PLINE is the new
                ' polyline, and its ObjectId is echoed only when exactly one entity comes back.
                Dim m_PSR As PromptSelectionResult = m_Doc.Editor.SelectLast()
                If Not m_PSR.Value Is Nothing Then
                    If m_PSR.Value.Count = 1 Then
                        m_Doc.Editor.WriteMessage(vbCrLf & "Polyline entity is: " + m_PSR.Value.Item(0).ObjectId.ToString())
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
    ''' Holds the catalogue tariff read during the first successful catalogue load in InitDatas.
    ''' </summary>
    Friend Shared m_Tarif As String
    ''' <summary>
    ''' Each shared server is filled only once, guarded by its loaded flag. Returns True only if
    ''' every step ran without an exception.
    ''' </summary>
    Shared Function InitDatas() As Boolean
        ' Stays False unless every step in the Try completes, so it is the function's result.
        Dim Flg As Boolean
        Dim Ed As Editor
        Ed = AcApp.DocumentManager.MdiActiveDocument.Editor
        Try
            Ed.WriteMessage(vbCrLf & "Chargement des datas...")
            ' Chargement des datas Clients
            If ObjDatasServer Is Nothing Then ObjDatasServer = TelreNex.CsDatasOleDbServer.SharedDatasServer
            ' Each server is checked both for a valid database and for an earlier load, so
            ' repeated calls do not refill data that is already in memory.
            If ObjDatasServer.DataBaseIsValid And Not ObjDatasServer.DataLoaded Then
                ObjDatasServer.FillDatas(True, False)
                CnData = ObjDatasServer.Connection
            End If
            ' chargement des données graphiques
            If ObjAcDatasServer Is Nothing Then ObjAcDatasServer = TelreNex.CsAcDatasOleDbServer.SharedAcDatasServer
            If ObjAcDatasServer.DataBaseIsValid And Not ObjAcDatasServer.DatasLoaded Then
                ObjAcDatasServer.FillAllDatas(True)
            End If
            ' Chargement des données PINSERT
            If ObjPinsertServer Is Nothing Then
                ObjPinsertServer = TelreNex.CsPinsertOleDbServer.SharedPinsertServer
            End If
            If (ObjPinsertServer.DataBaseIsValid) And (Not ObjPinsertServer.DataLoaded) Then
                ObjPinsertServer.FillDatas(True, False)
            End If

            ' Chargement des Catalogues
            Ed.WriteMessage(vbCrLf & "Chargement des Catalogues...")
            ' The catalogue server uses CatalogueBaseIsValid instead of DataBaseIsValid; the
            ' connection and tariff are captured only when this fill runs.
            If ObjCatalogueServer Is Nothing Then ObjCatalogueServer = TelreNex.CsCatalogueOleDbServer.SharedCatalogueServer
            If ObjCatalogueServer.CatalogueBaseIsValid And Not ObjCatalogueServer.DataLoaded Then
                ObjCatalogueServer.FillDatas(True, False)
                CnCatalogue = ObjCatalogueServer.Connection
                m_Tarif = ObjCatalogueServer.Tarif
            End If
            Flg = True
        Catch ex As System.Exception
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !." & vbCrLf & ex.Message, "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' After an exception Flg is still False, so the user sees the detailed message from the
        ' Catch and then this generic one as well.
        If Flg = False Then
            Ed.WriteMessage(vbCrLf & "InitDatas Error")
            MessageBox.Show("Erreur lors de l'initialisation des datas !.", "InitDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return Flg

    End Function
    Private Shared Sub ObjDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjDatasServer.DataLoad
        ' Echoes each progress message from the server on the command line.
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & MsgLoading)
        ' DoEvents lets the command line repaint between progress messages while the load blocks
        ' the UI thread.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Shared Sub ObjAcDatasServer_DataLoad(ByVal sender As Object, ByVal MsgLoading As String) Handles ObjAcDatasServer.DataLoad
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & MsgLoading)
        System.Windows.Forms.Application.DoEvents()
    End Sub

    'Lance la commande SSAPPINFOS
    <CommandMethod("SSAPPINFOS")>
    Public Sub SSGetAppInfos()
        Try
            Dim frm As CFAcAppInfos = New CFAcAppInfos
            ' Shows the information dialog modally over the AutoCAD main window, then disposes it
            ' once the dialog closes.
            Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(frm)
            frm.Dispose()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Dim strError As String = "Une erreur c'est produite lors de la commande SSAPPINFOS"
            Dim MsgTitle As String = "Erreur"
            MessageBox.Show(strError + vbCrLf + ex.Message, MsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Utilise la commande PLINE pour produire une polyligne. 
    <CommandMethod("SSPOLYOBJET")>
    Public Sub CmdPolyObject()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' Set before queuing so CmdEnded can recognise the resulting PLINE and report the new
        ' polyline.
        myCommandStarted = True
        ' The string runs after this command returns; the trailing space acts as Enter, and the
        ' underscore selects the English command name.
        AcApp.DocumentManager.MdiActiveDocument.SendStringToExecute("_PLINE ", False, False, False)

    End Sub
    'Liste les objets qui possedent un Xrecord
    <CommandMethod("SSXRECORDLIST")>
    Public Sub CmdXrecordList()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        Dim ObjFrm As CFXrecord = New CFXrecord
        With ObjFrm
            .GetObjet()
            ' A Retry result reloads the object list and reopens the dialog; only OK or Cancel
            ' leave the loop, so any other result shows the dialog again.
            Do
                Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(ObjFrm)
                Select Case .DialogResult
                    Case DialogResult.OK
                    Case DialogResult.Retry
                        .GetObjet()
                End Select
            Loop Until .DialogResult = DialogResult.OK Or .DialogResult = DialogResult.Cancel
            ObjFrm.Dispose()
        End With

    End Sub
    'Sélectionne des objets SELREVEL
    <CommandMethod("SSG")>
    Public Sub SSGetSelection()
        Dim ObjIds As New ObjectIdCollection
        Dim mCount As Integer
        ' CsGetEntity.GetSelection returns the selected IDs; when nothing is selected the count is
        ' 0 and no message box appears.
        ObjIds = CsGetEntity.GetSelection("" & vbCrLf & "Sélectionnez des Objets : ")
        If ObjIds.Count > 0 Then
            mCount = 0
            For Each ObjId As ObjectId In ObjIds
                ' Only objects carrying the "SELREVEL" record are counted, so the total can be below
                ' the number selected.
                If CsXrecord.IsSSobject(ObjId, "SELREVEL", Nothing, "") Then mCount += 1
            Next

            ' For example, selecting 10 objects of which 4 carry the record shows "4 Objets
            ' SELREVEL sélectionnés".
            MessageBox.Show(mCount.ToString() & " Objets SELREVEL sélectionnés", "Sélection")
        End If
    End Sub

    ' #### Polyline crée par l'accrochage au centre d'un objet ####
    <CommandMethod("SSPLCEN")>
    Public Sub Polycentre()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Polyline depuis centre ")
        ' This AutoLISP string turns off command echo, then starts _.PLINE with the _Cen snap so
        ' the first point snaps to an object's centre, and princ ends quietly. The trailing vbCr
        ' submits it.
        Dim acCmdStr As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Cen"")(princ)" & vbCr
        ' Queued for execution after this command ends, without echoing the string on the command
        ' line.
        AcApp.DocumentManager.MdiActiveDocument.SendStringToExecute(acCmdStr, False, True, False)
    End Sub

    ' #### Polyline crée par l'accrochage sur l'intersection d'un ligne et d'une autre entite ####
    <CommandMethod("SSPLINT")>
    Public Sub PolyIntersect()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Polyline depuis Intersection ")
        ' Same as SSPLCEN, but the first point uses the _Int (intersection) object snap.
        Dim acCmdStr As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Int"")(princ)" & vbCr
        AcApp.DocumentManager.MdiActiveDocument.SendStringToExecute(acCmdStr, False, True, False)
    End Sub

    ' #### Polyline crée par l'accrochage sur l'extrémité d'une autre entite ####
    <CommandMethod("SSPLENDP")>
    Public Sub PolyEndPoint()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        AcApp.DocumentManager.MdiActiveDocument.Editor.WriteMessage(vbCrLf & "Polyline depuis Extrémité ")
        ' Same as SSPLCEN, but the first point uses the _Endp (endpoint) object snap.
        Dim acCmdStr As String = "(setvar ""CMDECHO"" 0)(vl-Cmdf ""_.Pline"" ""_Endp"")(princ)" & vbCr
        AcApp.DocumentManager.MdiActiveDocument.SendStringToExecute(acCmdStr, False, True, False)
    End Sub

    ' #### Demande le X ou Y lors du tracé d'une polyline si la ligne et en moins de 15° par rapport a l'axe X ou Y ####
    <CommandMethod("SSPLINTXY")>
    Public Sub CmdPolyIntXY()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' PolyIntXY comes from the imported shared modules; this command only adds the licence
        ' check.
        PolyIntXY()
    End Sub
    <CommandMethod("SSPLINTOFF")>
    Public Sub CmdPolyIntOff()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        PolyIntOFF()
    End Sub

    <CommandMethod("SSPL45XY")>
    Public Sub CmdPoly45XY()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' The Boolean argument is the only difference from the SSAX variants, which pass False.
        Poly45XY(True)
    End Sub

    <CommandMethod("SSPL45OFF")>
    Public Sub CmdPoly45Off()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        Poly45OFF(True)
    End Sub

    <CommandMethod("SSAXPL45XY")>
    Public Sub CmdAxPoly45XY()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' The value returned by Poly45XY is passed straight to SetPolyAxe, so these SSAX commands
        ' draw with the same routines and then process the result.
        SetPolyAxe(Poly45XY(True))
    End Sub

    <CommandMethod("SSAXPL45OFF")>
    Public Sub CmdAxPoly45Off()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        SetPolyAxe(Poly45OFF(True))
    End Sub

    <CommandMethod("SSAXSPL45XY")>
    Public Sub CmdAxsPoly45XY()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' Same as SSAXPL45XY but calls Poly45XY with False.
        SetPolyAxe(Poly45XY(False))
    End Sub

    <CommandMethod("SSAXSPL45OFF")>
    Public Sub CmdAxsPoly45Off()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        SetPolyAxe(Poly45OFF(False))
    End Sub

    '*********************************
    'gestion des clients 
    '*********************************
    Private Sub CFClient_Closed(sender As Object, e As EventArgs)
        ' Dropping the reference lets the next SSCLIENT call build a fresh form.
        Me.ObjClient = Nothing
    End Sub
    <CommandMethod("SSCLIENT")>
    Public Sub CmdClient()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' The form is reused while it stays open; once closed, a new one is created and the
        ' WithEvents field rebinds ObjClient_DataUpdated to it.
        If Me.ObjClient Is Nothing Then
            Me.ObjClient = New PeltaNia.CFClient
            AddHandler Me.ObjClient.FormClosed, AddressOf CFClient_Closed
        End If
        With Me.ObjClient
            .FormShowMode = MelviBex.frmShowMode.ModalDialog
            ' The form edits the data server's shared dataset, so changes made here are seen by
            ' anything else reading DataSetDatas.
            .DataSet_Datas = ObjDatasServer.DataSetDatas
            .StartPosition = FormStartPosition.WindowsDefaultLocation
        End With
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Me.ObjClient)
    End Sub
    Private Sub ObjClient_DataUpdated(sender As Object, e As TelreNex.UpdateDataEndEventArgs) Handles ObjClient.DataUpdated
        Try
            With ObjDatasServer
                ' Merges the form's pending changes into the shared dataset first, so
                ' UpdatesComDatas writes back the merged state.
                .DataSetDatas.Merge(e.DataSetChange)
                Dim UpdtStatus As TelreNex.UpdateDataEndStatus = .UpdatesComDatas()
                ' The outcome and the added, deleted and modified counts go back through the event
                ' arguments so the form can report them.
                If UpdtStatus.UpdateError Then
                    e.UpdateError = True
                Else
                    e.UpdateError = False
                End If
                e.DatasAdded = UpdtStatus.DatasAdded
                e.DatasDeleted = UpdtStatus.DatasDeleted
                e.DatasModified = UpdtStatus.DatasModified
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Clients !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '*********************************
    'gestion des catalogues 
    '*********************************
    Private Sub Catalogue_Closed(sender As Object, e As EventArgs)
        Me.ObjCatalogue = Nothing
    End Sub
    <CommandMethod("SSCATALOGUE")>
    Public Sub CmdCatalogue()
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Ed.WriteMessage(vbCrLf & "Chargement des Catalogues...")
        ' SSCATALOGUE and SSGESTARTICLE share this one form instance and configure it the same
        ' way.
        If Me.ObjCatalogue Is Nothing Then
            Me.ObjCatalogue = New ObnoTia.CFCatalogue
            AddHandler Me.ObjCatalogue.FormClosed, AddressOf Catalogue_Closed
        End If
        With Me.ObjCatalogue
            .FormShowMode = MelviBex.frmShowMode.ModalDialog
            ' Requires InitDatas to have set ObjCatalogueServer; the form gets the current tariff
            ' along with the dataset.
            .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
            .Tarif = ObjCatalogueServer.Tarif
            .StartPosition = FormStartPosition.CenterParent
        End With
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Me.ObjCatalogue)
    End Sub

    <CommandMethod("SSGESTARTICLE")>
    Public Sub CmdGetArticle()
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Ed.WriteMessage(vbCrLf & "Chargement des Catalogues...")
        ' Same steps as SSCATALOGUE, on the same shared catalogue form.
        If Me.ObjCatalogue Is Nothing Then
            Me.ObjCatalogue = New ObnoTia.CFCatalogue
            AddHandler Me.ObjCatalogue.FormClosed, AddressOf Catalogue_Closed
        End If
        With Me.ObjCatalogue
            .FormShowMode = MelviBex.frmShowMode.ModalDialog
            .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
            .Tarif = ObjCatalogueServer.Tarif
            .StartPosition = FormStartPosition.CenterParent
        End With
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(Me.ObjCatalogue)
    End Sub
    Private Sub ObjCatalogue_LoadCatalogue(ByVal sender As Object, ByVal e As ObnoTia.LoadCatalogueEndEventArgs) Handles ObjCatalogue.LoadCatalogue
        Dim UserForm As Form = CType(sender, Form)
        'Chargement des Datas du client
        If ObjCatalogueServer.FillDatas(e.TarifName, False, False) Then
            With Me.ObjCatalogue
                .DataSet_Catalogue = ObjCatalogueServer.DataSetCatalogue
                .Tarif = ObjCatalogueServer.Tarif
            End With
        End If
    End Sub
    Private Sub ObjCatalogue_DataUpdated(ByVal sender As Object, ByVal e As TelreNex.UpdateDataEndEventArgs) Handles ObjCatalogue.DataUpdated
        Try
            With ObjCatalogueServer
                ' Merged before UpdateCatalogue so the save sees the form's changes; results go
                ' back to the form through the event arguments.
                .DataSetCatalogue.Merge(e.DataSetChange)   'Le dataset chargé est mis a Jour
                Dim UpdtStatus As TelreNex.UpdateDataEndStatus = .UpdateCatalogue()
                If UpdtStatus.UpdateError Then
                    e.UpdateError = True
                Else
                    e.UpdateError = False
                End If
                e.DatasAdded = UpdtStatus.DatasAdded
                e.DatasDeleted = UpdtStatus.DatasDeleted
                e.DatasModified = UpdtStatus.DatasModified
            End With
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show("Erreur lors de l'enregistrement des Catalogues !." & vbCrLf & ex.Message, "UpdateDatas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    'Variables
    <CommandMethod("SSNEWVAR")>
    Public Sub ApNewVar()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        ' Creation is left entirely to LorbeNia.CsXrdVariable.NewVar.
        Call LorbeNia.CsXrdVariable.NewVar()
    End Sub

    <CommandMethod("SSGETVAR")>
    Public Sub ApGetVar()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        ' AllowSpaces False makes a space end the input, so variable names cannot contain spaces.
        Dim optVar As New PromptStringOptions(vbCrLf + "Nom de la Variable : ") With {
                .AllowSpaces = False
            }
        Dim prVar As PromptResult = Ed.GetString(optVar)
        If prVar.Status = PromptStatus.OK Then
            ' The name is upper-cased before lookup, so "abc" and "ABC" refer to the same
            ' variable.
            Ed.WriteMessage($"{CsXrdVariable.GetVar(prVar.StringResult.ToUpper).Value}")
        End If
    End Sub

    <CommandMethod("SSETVAR")>
    Public Sub ApSetVar()
        If AcLicenceManager.LicenceStatus = Selrevel.WPF.Licence.Manager.LicStatus.Expired Then Return
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim optVar As New PromptStringOptions(vbCrLf + "Nom de la Variable : ") With {
            .AllowSpaces = False
        }
        Dim prVar As PromptResult = Ed.GetString(optVar)
        If prVar.Status = PromptStatus.OK Then
            ' Passes Nothing as the value and prints the Value of what SetVar returns.
            Ed.WriteMessage($"{CsXrdVariable.SetVar(prVar.StringResult.ToUpper(), Nothing).Value}")
        End If
    End Sub
    <CommandMethod("SSINTLISP")>
    Public Sub TestSetVar()
        Dim optVar As New PromptStringOptions(vbCrLf + "Nom de la Variable : ") With {
            .AllowSpaces = False
        }
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim prVar As PromptResult = Ed.GetString(optVar)
        If prVar.Status = PromptStatus.OK Then
            ' The second prompt allows spaces, so values may contain them while names may not.
            Dim optVar2 As New PromptStringOptions(vbCrLf + "Nouvelle Valeur : ")
            optVar2.AllowSpaces = True
            Dim prVar2 As PromptResult = Ed.GetString(optVar2)
            If prVar2.Status = PromptStatus.OK Then
                ' Writes the new value under the upper-cased name and echoes the Value of the
                ' result.
                Ed.WriteMessage($"{CsXrdVariable.SetVar(prVar.StringResult.ToUpper(), prVar2.StringResult).Value}")
            End If
        End If
    End Sub
    '=====================================================================
    ' Permet de creer un tableau trièes par type d'etiquettes et par Handels 
    ' afin de faciliter la mise à jours des ses etiquettes
    ' les types d'etiquettes concernées sont :
    ' 2 = Polyline
    ' 3 = Polyline3D
    '=====================================================================
    Public Sub SetObjAppended(ByVal ObjIds As ObjectIdCollection)
        ' Removes "SSBWSOL" from the shared type list before filtering; the list's elements must
        ' be strings for CopyTo into a String array to succeed.
        If ArrObjTypes.Contains("SSBWSOL") Then ArrObjTypes.Remove("SSBWSOL")
        If ArrObjTypes.Count > 0 Then
            ' For example, a list of 3 types that included "SSBWSOL" leaves 2 after removal, so
            ' eArr is sized 0 To 1.
            Dim eArr(ArrObjTypes.Count - 1) As String  'Tableau des types  pour filtrer si les objets sont des clones
            ArrObjTypes.CopyTo(eArr)
            ' Keeps only the IDs whose "SS_SYM_XRECORD" record names one of the remaining types,
            ' so ordinary geometry that was copied drops out.
            Dim FltIds As ObjectIdCollection = CsSymInformations.FilterObjectType(ObjIds, "SS_SYM_XRECORD", eArr)
            'Si des clones ont ete effectués
            If FltIds.Count > 0 Then
                'Creation d'un tableau des Objets à mettre a jour
                Dim TabEtiTypes(0) As SSEtiType
                ' Only profile labels are collected here, so labels of other types are not
                ' re-linked.
                TabEtiTypes(0) = SSEtiType.profile
                ' The labels are taken from the shared AppendedObjIds, which is the same
                ' collection passed in as ObjIds when CmdEnded calls this.
                Dim TabEti As SSObjectColl = GetFilterEti(AppendedObjIds, TabEtiTypes)
                ' With no copied profile label, the copied objects keep no dependencies;
                ' ClearInfosObj removes them and nothing is re-linked.
                If TabEti.Count = 0 Then
                    ClearInfosObj(FltIds)
                    Exit Sub
                End If
                UpdateInfosObj(FltIds, TabEti)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens every valid, non-erased ID for read and keeps only MLeaders whose label information
    ''' loads and whose type is in EtiTypes; a type listed twice would add the same label twice.
    ''' </summary>
    Private Function GetFilterEti(ByVal ObjIds As ObjectIdCollection, ByVal EtiTypes() As SSEtiType) As SSObjectColl
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase

        Dim Trans As Transaction = Db.TransactionManager.StartTransaction

        Dim ObjId As ObjectId
        Dim TabEti As New SSObjectColl

        Try
            If Not ObjIds Is Nothing AndAlso ObjIds.Count > 0 Then
                For Each ObjId In ObjIds
                    If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                        Dim Ent = CType(Trans.GetObject(ObjId, OpenMode.ForRead, False), Entity)

                        If TypeOf Ent Is MLeader Then
                            Dim EtiInfos As New CsEtiInformations
                            If EtiInfos.GetAt(ObjId) = True Then
                                For I As Integer = 0 To EtiTypes.Length - 1
                                    If EtiInfos.EtiType = EtiTypes(I) Then
                                        Dim TabItem As New SSObjectItem
                                        TabItem.CustomObject = EtiInfos
                                        TabItem.ObjectId = ObjId
                                        ' Every collected item is placed in group 0.
                                        TabItem.IndexGroupe = 0
                                        TabEti.Add(TabItem)
                                    End If
                                Next
                            End If
                        End If
                    End If
                Next
            End If
            ' Committed even though nothing was opened for write; on an Autodesk exception the
            ' transaction is aborted and the labels gathered so far are still returned.
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Trans.Abort()
        Finally
            Trans.Dispose()
        End Try
        Return TabEti
    End Function
    ''' <summary>
    ''' Re-points copied labels at copied objects by matching each label's HandleObject against the
    ''' handle stored in the object's information record, then stamps the object's own handle into
    ''' that record.
    ''' </summary>
    Private Sub UpdateInfosObj(ByVal ObjIds As ObjectIdCollection, ByVal EtiColl As SSObjectColl)
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim Db As Database = HostApplicationServices.WorkingDatabase
        Dim Trans As Transaction = Db.TransactionManager.StartTransaction
        Dim ObjId As ObjectId
        Dim SymDepend As New CsSymDependency

        Try
            If EtiColl.Count > 0 Then
                For Each ObjId In ObjIds
                    If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                        ' Opened for write inside the transaction, so the updates below are kept
                        ' only if the whole loop reaches Commit.
                        Dim Ent = CType(Trans.GetObject(ObjId, OpenMode.ForWrite, False), Entity)
                        Dim InfosItem As Global.MelviBex.InformationItem = CsSymInformations.GetInformations(ObjId)
                        If Not InfosItem Is Nothing Then
                            Dim ObjHdl As Long = InfosItem.Handle
                            ' Old dependencies are cleared before the loop so the object ends up
                            ' linked only to the labels matched below.
                            SymDepend.ClearDependency(ObjId)
                            For Each item As SSObjectItem In EtiColl
                                Dim EtiInfo As CsEtiInformations = CType(item.CustomObject, CsEtiInformations)
                                ' For example, if the object's record stores handle 2A0 and its
                                ' own handle is 3F1, a label whose HandleObject is 2A0 gets
                                ' HandleObject 3F1 and HandleEti set to the label's own handle.
                                If EtiInfo.HandleObject = ObjHdl Then
                                    EtiInfo.HandleEti = item.ObjectId.Handle.Value
                                    EtiInfo.HandleObject = ObjId.Handle.Value
                                    EtiInfo.SetAt(item.ObjectId)
                                    SymDepend.Add(ObjId, item.ObjectId)
                                End If
                            Next
                            ' This must come after the label loop, because the loop matches on the
                            ' handle stored before this overwrite.
                            InfosItem.Handle = ObjId.Handle.Value
                            CsSymInformations.SetInformations(ObjId, InfosItem)
                        End If
                    End If
                Next

            End If
            Trans.Commit()
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Any Autodesk exception rolls back every change in this pass and leaves only a
            ' command-line message.
            Trans.Abort()
            Ed.WriteMessage(vbCrLf & "*Error UpdateInfosObj*")
        Finally
            Trans.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Removes the symbol dependencies of every valid, non-erased ID without opening a transaction;
    ''' an Autodesk exception stops the loop, and IDs already handled stay cleared.
    ''' </summary>
    Private Sub ClearInfosObj(ByVal ObjIds As ObjectIdCollection)
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim ObjId As ObjectId
        Dim SymDepend As New CsSymDependency

        Try
            For Each ObjId In ObjIds
                If ObjId.IsValid And Not ObjId.IsErased And Not ObjId.IsEffectivelyErased Then
                    SymDepend.ClearDependency(ObjId)
                End If
            Next

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Error ClearInfosObj*")
        End Try
    End Sub

    '=====================================================================
    ' Permet de creer un tableau trièes par type d'etiquettes et par Handels 
    ' afin de faciliter la mise à jours des ses etiquettes
    ' les types d'etiquettes concernées sont :
    ' 2 = Polyline
    ' 2 = Polyline3D
    '=====================================================================
    Public Sub SetObjModified(ByVal ObjIds As ObjectIdCollection)
        Dim Ed As Editor = AcApp.DocumentManager.MdiActiveDocument.Editor
        Dim eArr() As String  'Tableau des types  pour filtrer si les objets sont des clones
        Dim FltIds As ObjectIdCollection
        Try
            ' Same type filtering as SetObjAppended, including the in-place removal of "SSBWSOL".
            If ArrObjTypes.Contains("SSBWSOL") Then ArrObjTypes.Remove("SSBWSOL")
            If ArrObjTypes.Count > 0 Then
                ReDim eArr(ArrObjTypes.Count - 1)
                ArrObjTypes.CopyTo(eArr)
                FltIds = CsSymInformations.FilterObjectType(ObjIds, "SS_SYM_XRECORD", eArr)
                ' Lengths are refreshed only when at least one tracked object passes the type
                ' filter.
                If Not FltIds Is Nothing AndAlso FltIds.Count > 0 Then
                    Dim Ent As New CsObjProperties
                    ' MajLength receives the whole shared ModifiedObjIds collection, not only
                    ' FltIds, together with True.
                    Ent.MajLength(ModifiedObjIds, True)
                End If
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Ed.WriteMessage(vbCrLf & "*Error SetObjModified*")
        End Try
    End Sub

    Private Function GetAcadVersion() As String
        ' VERNUM holds AutoCAD's internal build number, returned here as text.
        Return AcApp.GetSystemVariable("VERNUM").ToString()
    End Function

End Class

End Namespace
